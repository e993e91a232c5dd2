' Gives typed read and write access to the dbo.Lager table through ADO.NET. A single
' SqlDataAdapter, SqlConnection and array of query commands are each built lazily on first access,
' and the connection string comes from the application setting DBConnect. Fill and GetData attach
' the stored SELECT to the adapter before loading a LagerDataTable. The Update overloads that take
' tables, data sets or rows let the adapter choose insert, update or delete for each row from its
' state, while Insert, Delete and the value-taking Update overloads fill command parameters by
' position and run them directly. Updates and deletes only touch a row whose every column still
' equals the original values supplied. Setting Connection or Transaction pushes the new value onto
' every command so they stay consistent.
Option Strict Off
Option Explicit On

Namespace tblLagerTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class LagerTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on first read of Adapter by InitAdapter. It owns the table mapping plus the
        ''' delete, insert and update commands. Its SelectCommand is not set up front: Fill and
        ''' GetData assign it from CommandCollection(0) on every call.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared by every command of this adapter. It is created, but not opened, on first read of
        ''' Connection. The write methods open and close it themselves unless it is already open.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Stays Nothing until the Transaction setter runs. The setter copies it onto every command
        ''' so that they all enlist in the same transaction.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Read-only query commands, built on first read of CommandCollection. Index 0 is the
        ''' unfiltered SELECT used by both Fill and GetData.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' Backing field for ClearBeforeFill, which decides whether Fill empties the target table
        ''' before loading.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Defaults to True, so a Fill replaces the table's contents instead of adding to them
            ' unless a caller turns this off.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' Building the adapter also reads Connection for each command, so the first use of
                ' Adapter may create the connection as well.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' Lazily creates the connection from settings. A connection assigned through the
                ' setter is kept and never replaced here.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is assigned before Adapter is touched. If the adapter does not exist
                ' yet, InitAdapter reads Connection and so picks up this new value instead of
                ' creating a fresh connection from settings.
                Me._connection = value
                ' The insert, delete and update commands each hold their own Connection reference,
                ' so each one is repointed. Otherwise they would keep running against the old
                ' connection.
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
                ' Reading CommandCollection builds the query commands if needed, so they are also
                ' repointed even when no query has run yet.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' Each command, query and write alike, gets the transaction, and assigning Nothing
                ' detaches them all. SqlClient only executes a command with a transaction that
                ' belongs to the command's own connection, so Connection should already be the
                ' transaction's connection when this is set.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    ' Unlike the Connection setter, this loop has no Nothing check. It relies on
                    ' InitCommandCollection filling every slot of the array.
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Lazily builds the query commands the first time any caller needs them.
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
                ' Read by Fill only. GetData always loads into a new, empty table, so this value
                ' has no effect there.
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' Builds the adapter and its three write commands. Parameter order in each command is
            ' fixed here, and the Insert, Delete and Update methods below address parameters by
            ' that index, so any reordering must be mirrored there.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' A data adapter names an unnamed result set "Table". This mapping sends those rows
            ' into the DataSet table "Lager".
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Lager"
            ' Each source column maps to a column of the same name. A column added to the SELECT
            ' also needs a mapping here, or it is handled by the adapter's default missing-mapping
            ' behaviour.
            tableMapping.ColumnMappings.Add("Nummer", "Nummer")
            tableMapping.ColumnMappings.Add("Bezeichnung", "Bezeichnung")
            tableMapping.ColumnMappings.Add("FilialVerkehrsNr", "FilialVerkehrsNr")
            tableMapping.ColumnMappings.Add("Wert", "Wert")
            tableMapping.ColumnMappings.Add("Handelsspanne", "Handelsspanne")
            tableMapping.ColumnMappings.Add("Effizienz", "Effizienz")
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete command is used by Adapter.Update for rows in Deleted state and directly
            ' by Delete.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Deletes only when every column still holds its original value, which is optimistic
            ' concurrency. Because NULL = NULL is not true in SQL, each nullable column has an
            ' @IsNull_ flag. A flag of 1 with the column IS NULL matches. For example,
            ' Original_Wert missing sets @IsNull_Wert to 1 and @Original_Wert to DBNull, so only
            ' rows whose Wert is NULL qualify.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Lager] WHERE (([Nummer] = @Original_Nummer) AND ((@IsNull_Bez"& _ 
                "eichnung = 1 AND [Bezeichnung] IS NULL) OR ([Bezeichnung] = @Original_Bezeichnun"& _ 
                "g)) AND ((@IsNull_FilialVerkehrsNr = 1 AND [FilialVerkehrsNr] IS NULL) OR ([Fili"& _ 
                "alVerkehrsNr] = @Original_FilialVerkehrsNr)) AND ((@IsNull_Wert = 1 AND [Wert] I"& _ 
                "S NULL) OR ([Wert] = @Original_Wert)) AND ((@IsNull_Handelsspanne = 1 AND [Hande"& _ 
                "lsspanne] IS NULL) OR ([Handelsspanne] = @Original_Handelsspanne)) AND ((@IsNull_"& _ 
                "Effizienz = 1 AND [Effizienz] IS NULL) OR ([Effizienz] = @Original_Effizienz)))"& _ 
                ""
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Index 0. Delete parameters take the row's Original version, so a row edited before
            ' deletion is still matched by what was read from the database.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The True argument is SourceColumnNullMapping. During Adapter.Update, ADO.NET sets
            ' this flag to 1 when the original value is null and to 0 otherwise, so the adapter
            ' needs no extra code for the IsNull checks.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Bezeichnung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Indexes 1 through 10 alternate between a null flag and an original value for
            ' Bezeichnung, FilialVerkehrsNr, Wert, Handelsspanne and Effizienz, in that order.
            ' Delete relies on this pairing.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FilialVerkehrsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FilialVerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Wert", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Wert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Handelsspanne", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Handelsspanne", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Effizienz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Effizienz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert command is used by Adapter.Update for Added rows and directly by Insert.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' Nummer is written explicitly rather than generated by the database, so the caller
            ' supplies the key. The SELECT after the INSERT re-reads the stored row by that key,
            ' letting Adapter.Update copy defaults or server-side changes back into the DataRow.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Lager] ([Nummer], [Bezeichnung], [FilialVerkehrsNr], [Wert], ["& _ 
                "Handelsspanne], [Effizienz]) VALUES (@Nummer, @Bezeichnung, @FilialVerkehrsNr, @"& _ 
                "Wert, @Handelsspanne, @Effizienz);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Nummer, Bezeichnung, FilialVerkehrsNr,"& _ 
                " Wert, Handelsspanne, Effizienz FROM Lager WHERE (Nummer = @Nummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indexes 0 through 5 follow the column order of the INSERT and take the Current row
            ' version. Insert sets them by the same indexes.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FilialVerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handelsspanne", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Effizienz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The update command is used by Adapter.Update for Modified rows and directly by both
            ' value-taking Update overloads.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET clause includes Nummer, so the key itself can change. The WHERE clause uses
            ' the same original-value and null-flag scheme as the delete. The trailing SELECT
            ' filters on @Nummer, the new key, so the re-read finds the row even after its key
            ' changed.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Lager] SET [Nummer] = @Nummer, [Bezeichnung] = @Bezeichnung, [Filia"& _ 
                "lVerkehrsNr] = @FilialVerkehrsNr, [Wert] = @Wert, [Handelsspanne] = @Handelsspann"& _ 
                "e, [Effizienz] = @Effizienz WHERE (([Nummer] = @Original_Nummer) AND ((@IsNull_B"& _ 
                "ezeichnung = 1 AND [Bezeichnung] IS NULL) OR ([Bezeichnung] = @Original_Bezeichn"& _ 
                "ung)) AND ((@IsNull_FilialVerkehrsNr = 1 AND [FilialVerkehrsNr] IS NULL) OR ([Fi"& _ 
                "lialVerkehrsNr] = @Original_FilialVerkehrsNr)) AND ((@IsNull_Wert = 1 AND [Wert]"& _ 
                " IS NULL) OR ([Wert] = @Original_Wert)) AND ((@IsNull_Handelsspanne = 1 AND [Han"& _ 
                "delsspanne] IS NULL) OR ([Handelsspanne] = @Original_Handelsspanne)) AND ((@IsNul"& _ 
                "l_Effizienz = 1 AND [Effizienz] IS NULL) OR ([Effizienz] = @Original_Effizienz)))"& _ 
                ";"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Nummer, Bezeichnung, FilialVerkehrsNr, Wert, Handelsspanne, Effizien"& _ 
                "z FROM Lager WHERE (Nummer = @Nummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indexes 0 through 5 carry the new values from the Current version. Indexes 6 through
            ' 16 carry the original key and the null-flag and original-value pairs, matching the
            ' order Update assigns them.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FilialVerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handelsspanne", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Effizienz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 6 is the original key, from the Original version. If Nummer was edited in the
            ' DataRow, this still locates the stored row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Like the delete flags, SourceColumnNullMapping True lets Adapter.Update supply 1 or
            ' 0 here on its own.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Bezeichnung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FilialVerkehrsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FilialVerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FilialVerkehrsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Wert", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Wert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wert", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Handelsspanne", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Handelsspanne", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handelsspanne", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Effizienz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Effizienz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Effizienz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            ' Only the connection string is set, and nothing is opened. A missing or invalid
            ' DBConnect setting therefore surfaces on the first Open, not here.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' An upper bound of 0 gives an array of exactly one command.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects every row and column with no filter or ordering, so Fill and GetData always
            ' load the whole table.
            Me._commandCollection(0).CommandText = "SELECT Nummer, Bezeichnung, FilialVerkehrsNr, Wert, Handelsspanne, Effizienz FROM"& _ 
                " dbo.Lager"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblLager.LagerDataTable) As Integer
            ' The SelectCommand is reassigned on every call because the adapter is shared. This
            ' keeps Fill working even if some other caller replaced it.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill set to False, fetched rows are added to the existing ones. If
            ' the table defines a primary key, rows with a matching key are refreshed instead of
            ' duplicated.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The data adapter opens a closed connection for the fill and closes it again
            ' afterwards. The result is the number of rows added or refreshed in dataTable.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblLager.LagerDataTable
            ' Same select assignment as Fill. The result here is a new table, so earlier data and
            ' ClearBeforeFill play no part.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblLager.LagerDataTable = New tblLager.LagerDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblLager.LagerDataTable) As Integer
            ' The adapter walks the rows and runs the insert, update or delete command according
            ' to each row's RowState. It returns how many rows succeeded. A row whose WHERE clause
            ' matches nothing, because it was changed or removed in the database since it was
            ' read, raises a DBConcurrencyException from the data adapter.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblLager) As Integer
            ' Passes "Lager" as the source table name, so only that table of the typed data set is
            ' written back.
            Return Me.Adapter.Update(dataSet, "Lager")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so the array overload of the data
            ' adapter handles it, with the same row-state dispatch and concurrency checks.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Only the given rows are processed. Rows in Unchanged or Detached state are skipped
            ' by the adapter.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_Nummer As Integer, ByVal Original_Bezeichnung As String, ByVal Original_FilialVerkehrsNr As String, ByVal Original_Wert As Global.System.Nullable(Of Double), ByVal Original_Handelsspanne As Global.System.Nullable(Of Double), ByVal Original_Effizienz As Global.System.Nullable(Of Double)) As Integer
            ' Parameter indexes mirror the order built in InitAdapter: 0 is the key, then a flag
            ' and value pair for each nullable column.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Nummer,Integer)
            ' A Nothing string means the stored value is expected to be NULL. Flag 1 makes the IS
            ' NULL branch of the WHERE clause apply. A non-null string sets the flag to 0, so only
            ' the equality branch can match.
            If (Original_Bezeichnung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Bezeichnung,String)
            End If
            If (Original_FilialVerkehrsNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_FilialVerkehrsNr,String)
            End If
            ' Nullable doubles use HasValue instead of Is Nothing, but produce the same flag and
            ' value pairs. For example, Original_Wert = 2.5 gives flag 0 and value 2.5, and an
            ' empty Original_Wert gives flag 1 and DBNull.
            If (Original_Wert.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Wert.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Original_Handelsspanne.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Handelsspanne.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_Effizienz.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Effizienz.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            ' The starting state is remembered so the Finally block can restore it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Tests the Open bit of the ConnectionState flags. The connection is opened only when
            ' that bit is clear, so a connection the caller already opened, for example under a
            ' transaction, is reused.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows deleted. Zero means no row matched the key and all
                ' original values, for instance because another user changed it; this method
                ' raises no error in that case.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this method opened. One that was already open, such as
                ' one carrying a Transaction, is left open for the caller.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal FilialVerkehrsNr As String, ByVal Wert As Global.System.Nullable(Of Double), ByVal Handelsspanne As Global.System.Nullable(Of Double), ByVal Effizienz As Global.System.Nullable(Of Double)) As Integer
            ' Index order matches the INSERT column list: Nummer, Bezeichnung, FilialVerkehrsNr,
            ' Wert, Handelsspanne, Effizienz.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Nummer,Integer)
            ' Insert has no null flags, since it only writes values. Nothing becomes DBNull, which
            ' stores NULL in the column.
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (FilialVerkehrsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(FilialVerkehrsNr,String)
            End If
            ' An empty nullable double stores NULL, while a value is stored as given.
            If (Wert.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Wert.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Handelsspanne.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Handelsspanne.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Effizienz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Effizienz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            ' Same open-if-needed and close-only-if-opened pattern as Delete.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery reports the rows affected by the INSERT. The result of the
                ' trailing SELECT is not read here, so the re-read only matters when this command
                ' runs inside Adapter.Update.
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
        Public Overloads Overridable Function Update(ByVal Nummer As Integer, ByVal Bezeichnung As String, ByVal FilialVerkehrsNr As String, ByVal Wert As Global.System.Nullable(Of Double), ByVal Handelsspanne As Global.System.Nullable(Of Double), ByVal Effizienz As Global.System.Nullable(Of Double), ByVal Original_Nummer As Integer, ByVal Original_Bezeichnung As String, ByVal Original_FilialVerkehrsNr As String, ByVal Original_Wert As Global.System.Nullable(Of Double), ByVal Original_Handelsspanne As Global.System.Nullable(Of Double), ByVal Original_Effizienz As Global.System.Nullable(Of Double)) As Integer
            ' Indexes 0 through 5 take the new values, in the order of the SET clause.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Nummer,Integer)
            ' A Nothing argument writes NULL into the column. New values carry no null flag,
            ' because the SET clause assigns them directly.
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (FilialVerkehrsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FilialVerkehrsNr,String)
            End If
            If (Wert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Wert.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Handelsspanne.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Handelsspanne.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Effizienz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Effizienz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            ' Index 6 is the key the WHERE clause searches for. It can differ from Nummer at index
            ' 0, which moves the row to a new key.
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_Nummer,Integer)
            ' Indexes 7 through 16 repeat the delete command's flag and value scheme for the
            ' original values. A Nothing or empty argument sets flag 1 and DBNull.
            If (Original_Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_Bezeichnung,String)
            End If
            If (Original_FilialVerkehrsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_FilialVerkehrsNr,String)
            End If
            If (Original_Wert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_Wert.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_Handelsspanne.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_Handelsspanne.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_Effizienz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Effizienz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            ' Same connection handling as Delete and Insert: open only if needed, and close only
            ' what was opened here.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' The count covers the UPDATE statement. Zero means the original values no longer
                ' matched a stored row, and no exception is raised here.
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
        Public Overloads Overridable Function Update(ByVal Bezeichnung As String, ByVal FilialVerkehrsNr As String, ByVal Wert As Global.System.Nullable(Of Double), ByVal Handelsspanne As Global.System.Nullable(Of Double), ByVal Effizienz As Global.System.Nullable(Of Double), ByVal Original_Nummer As Integer, ByVal Original_Bezeichnung As String, ByVal Original_FilialVerkehrsNr As String, ByVal Original_Wert As Global.System.Nullable(Of Double), ByVal Original_Handelsspanne As Global.System.Nullable(Of Double), ByVal Original_Effizienz As Global.System.Nullable(Of Double)) As Integer
            ' Calls the full overload with Original_Nummer as the new Nummer as well, so the key
            ' never changes through this overload. For example, Original_Nummer 17 with a new
            ' Bezeichnung updates only the non-key columns of row 17, provided its other original
            ' values still match.
            Return Me.Update(Original_Nummer, Bezeichnung, FilialVerkehrsNr, Wert, Handelsspanne, Effizienz, Original_Nummer, Original_Bezeichnung, Original_FilialVerkehrsNr, Original_Wert, Original_Handelsspanne, Original_Effizienz)
        End Function
    End Class
    
End Namespace
