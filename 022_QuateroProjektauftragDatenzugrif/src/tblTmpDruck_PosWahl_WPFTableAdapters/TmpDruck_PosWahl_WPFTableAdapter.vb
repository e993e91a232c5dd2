' Reads and writes rows of the SQL Server table dbo.TmpDruck_PosWahl_WPF for the typed DataSet
' tblTmpDruck_PosWahl_WPF, and every write command finds a row by all five columns: ProgID,
' AuftragNr, AuftragStatus, SonstKey and LfdNummer. The connection, the SqlDataAdapter with its
' insert, update and delete commands, and an array of four extra commands are each built on first
' access. The adapter and the array both take their connection from the Connection property. Query
' methods put one array entry into the adapter's SelectCommand and fill a typed table, while the
' Update overloads hand changed rows to the adapter. The direct Insert, Update and Delete methods
' set parameters by position and run one command, opening the connection only when it is closed
' and closing it only in that case.
Namespace tblTmpDruck_PosWahl_WPFTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class TmpDruck_PosWahl_WPFTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Built by InitAdapter on the first read of the Adapter property. It holds the table
        ''' mapping and the insert, update and delete commands. Its SelectCommand is whichever array
        ''' command the last query method chose.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared by the adapter's commands and by every entry of the command array. InitConnection
        ''' creates it from the application setting on first read, or the Connection setter replaces
        ''' it.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Holds the transaction last given to the Transaction property. The setter also copies it
        ''' onto each command, so this field only serves the getter.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Filled by InitCommandCollection. Index 0 selects all rows, 1 deletes by ProgID and
        ''' AuftragNr, 2 deletes by four columns, and 3 selects by four columns. The query and
        ''' delete methods address them by these fixed indexes.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill and FillByProgID_AuftragNr_Status_SonstKey empty the passed table before
        ''' loading. The Get methods ignore it because they always start from a new table.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Starts with ClearBeforeFill on, so a repeated Fill replaces the table's rows instead of
        ''' adding to them. The connection, adapter and commands are built on first use, not here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' InitAdapter reads Connection itself, so the first access to Adapter may also
                ' create the connection.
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
                ' The first read builds a connection from the DBConnect setting; it is only
                ' created here, not opened.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is assigned before Adapter or CommandCollection is read, because
                ' reading them may build them now and their init methods read Connection. With
                ' this order, newly built commands get the new value, and existing ones are
                ' updated below.
                Me._connection = value
                ' Only the insert, delete and update commands are moved here. SelectCommand is
                ' always one of the array commands, which the loop below covers.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Walks the whole command array, building it if needed, so later query and
                ' delete-by methods run on the new connection.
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
                ' SqlClient expects a command's Transaction to belong to that command's
                ' Connection. So assign Connection first, then a transaction begun on that
                ' connection. Assigning Nothing detaches every command again.
                Me._transaction = value
                ' Each entry is used without a Nothing test because InitCommandCollection fills
                ' all four slots; this also reaches both select commands.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds the adapter and its insert, update and delete commands if
                ' needed, so they exist before they receive the transaction.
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
        ''' Builds the write path used by the Update overloads: a table mapping plus parameterized
        ''' INSERT, UPDATE and DELETE statements. Their parameters are bound to DataRow columns, so
        ''' Adapter.Update can read values straight from each changed row. Keep the order in which
        ''' parameters are added, because the direct Insert, Update and Delete methods set them by
        ''' index.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' Results arrive under the default source name "Table". This mapping sends them to the
            ' typed DataTable "TmpDruck_PosWahl_WPF", with each column mapped to the same name.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "TmpDruck_PosWahl_WPF"
            tableMapping.ColumnMappings.Add("ProgID", "ProgID")
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("AuftragStatus", "AuftragStatus")
            tableMapping.ColumnMappings.Add("SonstKey", "SonstKey")
            tableMapping.ColumnMappings.Add("LfdNummer", "LfdNummer")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Each command reads Connection, which creates the connection if nobody has set one
            ' yet.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' The WHERE clause compares all five columns with the row's original values, so only
            ' the row as it was loaded is removed. If any of its values changed in the database
            ' meanwhile, no row matches and zero rows are affected. Adapter.Update then reports a
            ' concurrency violation.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[TmpDruck_PosWahl_WPF] WHERE (([ProgID] = @Original_ProgID) AN"& _ 
                "D ([AuftragNr] = @Original_AuftragNr) AND ([AuftragStatus] = @Original_Auftrag"& _ 
                "Status) AND ([SonstKey] = @Original_SonstKey) AND ([LfdNummer] = @Original_LfdN"& _ 
                "ummer))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Size 0 lets the parameter take its length from the value. DataRowVersion.Original
            ' makes Adapter.Update read the value the row had when it was loaded, which for a
            ' deleted row is the only version left. Indexes 0 to 4 are the ones Delete sets.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The SELECT after the INSERT returns the stored row by its new values, so
            ' Adapter.Update can refresh the DataRow with what the database now holds.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[TmpDruck_PosWahl_WPF] ([ProgID], [AuftragNr], [AuftragStatus],"& _ 
                " [SonstKey], [LfdNummer]) VALUES (@ProgID, @AuftragNr, @AuftragStatus, @SonstKey"& _ 
                ", @LfdNummer);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT "& _ 
                "ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer FROM TmpDruck_PosWahl_WPF"& _ 
                " WHERE (AuftragNr = @AuftragNr) AND (AuftragStatus = @AuftragStatus) AND (LfdNum"& _ 
                "mer = @LfdNummer) AND (ProgID = @ProgID) AND (SonstKey = @SonstKey)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Current row versions feed the INSERT. The order ProgID, AuftragNr, AuftragStatus,
            ' SonstKey, LfdNummer gives indexes 0 to 4, as used by Insert.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' All five columns form the match, so changing any column rewrites the row's identity.
            ' SET writes the current values, WHERE finds the row by its original ones, and the
            ' trailing SELECT reads it back by the new values.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[TmpDruck_PosWahl_WPF] SET [ProgID] = @ProgID, [AuftragNr] = @Auftra"& _ 
                "gNr, [AuftragStatus] = @AuftragStatus, [SonstKey] = @SonstKey, [LfdNummer] = @Lf"& _ 
                "dNummer WHERE (([ProgID] = @Original_ProgID) AND ([AuftragNr] = @Original_Auftra"& _ 
                "gNr) AND ([AuftragStatus] = @Original_AuftragStatus) AND ([SonstKey] = @Original"& _ 
                "_SonstKey) AND ([LfdNummer] = @Original_LfdNummer));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT"& _ 
                " ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer FROM TmpDruck_PosWahl_WP"& _ 
                "F WHERE (AuftragNr = @AuftragNr) AND (AuftragStatus = @AuftragStatus) AND (LfdNu"& _ 
                "mmer = @LfdNummer) AND (ProgID = @ProgID) AND (SonstKey = @SonstKey)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indexes 0 to 4 carry the new values (Current version) and indexes 5 to 9 below carry
            ' the old ones (Original). Update with ten arguments writes to exactly these
            ' positions.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' These originals feed the WHERE clause. For example, a row loaded with LfdNummer "1"
            ' and edited to "2" sends "2" at index 4 and "1" at index 9, so the database row still
            ' holding "1" is the one changed.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            ' The connection string comes from the DBConnect application setting, and the
            ' connection stays closed until a command or Fill opens it.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' An upper bound of 3 gives four slots, indexes 0 to 3.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(3) {}
            ' Index 0 is the unfiltered SELECT used by Fill and GetData.
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer FROM dbo.TmpDruck_P"& _ 
                "osWahl_WPF"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' Index 1 removes every row for one ProgID and AuftragNr pair, whatever the other
            ' three columns hold.
            Me._commandCollection(1).CommandText = "DELETE FROM [dbo].[TmpDruck_PosWahl_WPF] WHERE (([ProgID] = @ProgID) AND ([Auftra"& _ 
                "gNr] = @AuftragNr))"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            ' Unlike the adapter's parameters, these have fixed sizes of 20 and 15 characters, and
            ' longer strings are cut to that length when sent. The source column and row version
            ' have no effect here because the command is run directly, not through Adapter.Update.
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Index 2 matches four columns but not LfdNummer, so all rows sharing these four
            ' values are removed at once.
            Me._commandCollection(2).CommandText = "DELETE FROM [dbo].[TmpDruck_PosWahl_WPF] WHERE ([ProgID] = @ProgID) AND ([Auftra"& _ 
                "gNr] = @AuftragNr) AND ([AuftragStatus] = @AuftragStatus) AND ([SonstKey] = @Son"& _ 
                "stKey) "
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            ' Index 3 selects by the same four columns that index 2 deletes by, so its result is
            ' the set of rows that DeleteByProgID_AuftragNr_Status_SonstKey would remove for equal
            ' arguments.
            Me._commandCollection(3).CommandText = "SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer FROM dbo.TmpDruck_P"& _ 
                "osWahl_WPF WHERE"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ProgID=@ProgID AND AuftragNr=@AuftragNr AND Auftrag"& _ 
                "Status=@AuftragStatus AND SonstKey=@SonstKey"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            ' The order ProgID, AuftragNr, AuftragStatus, SonstKey gives indexes 0 to 3, the
            ' positions both ByProgID query methods write to.
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Loads every row of the table into the passed DataTable. Returns the number of rows the
        ''' adapter added or refreshed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable) As Integer
            ' The adapter holds only one SelectCommand, so each query method sets its own before
            ' filling; a command left over from an earlier call never applies.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill set to False, the rows of this load are added to those the
            ' table already holds.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Adapter.Fill opens a closed connection and closes it again afterwards. That is why
            ' no explicit open is needed here, unlike in the direct command methods.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Runs the same query as Fill but into a new table that it returns, so ClearBeforeFill
        ''' plays no part.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable = New tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Loads the rows matching ProgID, AuftragNr, AuftragStatus and SonstKey into the passed
        ''' table. LfdNummer is not filtered, so several rows may come back, and the count of loaded
        ''' rows is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByProgID_AuftragNr_Status_SonstKey(ByVal dataTable As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            ' Each string argument is tested for Nothing before its value is set; a Nothing
            ' argument throws ArgumentNullException before any database access. By then
            ' SelectCommand is already switched, and earlier parameters may already hold new
            ' values. AuftragStatus is an Integer, cannot be Nothing, and is set without a test.
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            ' Clearing comes after all arguments have passed their tests, so a rejected call
            ' leaves the table's rows in place.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Same filter and argument tests as FillByProgID_AuftragNr_Status_SonstKey. Returns a new
        ''' table of the matching rows, which is empty when nothing matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetByProgID_AuftragNr_Status_SonstKey(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            Dim dataTable As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable = New tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends the table's pending changes. Adapter.Update runs InsertCommand for added rows,
        ''' UpdateCommand for modified rows and DeleteCommand for deleted rows, and returns how many
        ''' rows it saved.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblTmpDruck_PosWahl_WPF.TmpDruck_PosWahl_WPFDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Same as the table overload, applied to the DataSet's table named TmpDruck_PosWahl_WPF.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblTmpDruck_PosWahl_WPF) As Integer
            Return Me.Adapter.Update(dataSet, "TmpDruck_PosWahl_WPF")
        End Function
        
        ''' <summary>
        ''' Wraps the single row in a one-element array so the array overload of Adapter.Update
        ''' handles it. Returns 1 when the row was saved and 0 when it had no pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Saves only the given rows, each according to its RowState; rows of the table not passed
        ''' here stay pending.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes the rows whose five columns equal the arguments. Returns how many were removed,
        ''' 0 when no row holds all five values. A Nothing string argument throws
        ''' ArgumentNullException before any database call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As String) As Integer
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProgID,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_AuftragStatus,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SonstKey,String)
            End If
            If (Original_LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LfdNummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_LfdNummer,String)
            End If
            ' The state is recorded before any open, so the Finally block can tell whether this
            ' method opened the connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' The bitwise test counts combined states such as Open with Executing as open. An
            ' already open connection, for example one carrying a transaction, is therefore not
            ' reopened.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection that was Closed on entry. From Closed, the connection
                ' is opened, used and closed again; if it was Open, the caller keeps it open. The
                ' close also runs when ExecuteNonQuery throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Inserts one row from five non-Nothing values. The count returned is that of the INSERT,
        ''' since the trailing SELECT affects no rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdNummer As String) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            If (LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LfdNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(LfdNummer,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery discards the row returned by the trailing SELECT; only
                ' Adapter.Update uses that result.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Rewrites the rows found by the five Original_ values with the five new values. Returns
        ''' how many rows matched, 0 when none holds all the original values. All eight string
        ''' arguments must be non-Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdNummer As String, ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As String) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            If (LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LfdNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LfdNummer,String)
            End If
            ' The originals go to indexes 5 to 9, in the order the WHERE parameters were added in
            ' InitAdapter. Swapping these indexes would compare the wrong columns.
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_ProgID,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_AuftragStatus,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_SonstKey,String)
            End If
            If (Original_LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LfdNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_LfdNummer,String)
            End If
            ' Same pattern as Delete: open if needed, and close only if it was opened here.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Passes each value as both the new and the original value, so matching rows keep every
        ''' column. For example, ("P1","A1",2,"K","1") sets all five columns to the values they
        ''' already hold. It returns 1 if one such row exists and 0 otherwise, so the return value
        ''' counts the rows holding those five values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As String) As Integer
            Return Me.Update(Original_ProgID, Original_AuftragNr, Original_AuftragStatus, Original_SonstKey, Original_LfdNummer, Original_ProgID, Original_AuftragNr, Original_AuftragStatus, Original_SonstKey, Original_LfdNummer)
        End Function
        
        ''' <summary>
        ''' Removes all rows for one ProgID and AuftragNr pair through command 1 and returns how
        ''' many were deleted. For example, three matching rows give 3, and none gives 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteByProgID_AuftragNr(ByVal ProgID As String, ByVal AuftragNr As String) As Integer
            ' The array command carries the connection assigned through the Connection property,
            ' and a Transaction assignment reaches it through that setter's loop.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                command.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                command.Parameters(1).Value = CType(AuftragNr,String)
            End If
            ' Same pattern as Delete: open if needed, and close only if it was opened here.
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Removes every row matching ProgID, AuftragNr, AuftragStatus and SonstKey through command
        ''' 2, whatever LfdNummer they hold. For example, rows with LfdNummer "1", "2" and "3" under
        ''' the same four values are all removed, and 3 is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteByProgID_AuftragNr_Status_SonstKey(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(2)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                command.Parameters(0).Value = CType(ProgID,String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                command.Parameters(1).Value = CType(AuftragNr,String)
            End If
            ' Index 2 matches the position at which AuftragStatus was added in
            ' InitCommandCollection; being an Integer, it needs no Nothing test.
            command.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                command.Parameters(3).Value = CType(SonstKey,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
