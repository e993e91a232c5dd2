' Reads and writes rows of the SQL Server table dbo.TmpAuftrag_PositionWahl for a typed DataTable.
' It works through one lazily built SqlDataAdapter and a lazily built array of three extra
' commands, all sharing one SqlConnection. Fill and GetData load every row, while FillBy and
' GetDataBy1 load only the rows of one ProgID, AuftragNr, AuftragStatus and SonstKey combination.
' The Update overloads that take tables or rows let the adapter pick the insert, update or delete
' command from each row's state. Insert, Delete, Update and DeletePosWahlDaten bind their
' arguments to command parameters by index and open the shared connection only when it was closed.
' The commands keep their parameter values between calls, and the fill methods swap the adapter's
' SelectCommand before each load.
Namespace tblTmpAuftrag_PositionWahlTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSD"& _ 
        "esigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class TmpAuftrag_PositionWahlTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Built on first read of the Adapter property. It carries the table mapping and the
        ''' insert, update and delete commands. Its SelectCommand is reassigned by every fill or get
        ''' method just before loading, so between calls it points at whichever query ran last.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' The single connection used by every command of this instance. It is created, not opened,
        ''' on first read of Connection. The command methods open and close it around each call, and
        ''' a caller can replace it through the Connection setter or the constructor that takes a
        ''' connection.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Holds three commands once InitCommandCollection has run. Index 0 selects every row,
        ''' index 1 deletes by the four-part key, and index 2 selects by that key. Fill and GetData
        ''' use 0, DeletePosWahlDaten uses 1, and FillBy and GetDataBy1 use 2, so these indices must
        ''' stay in step with the array's layout.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill and FillBy empty the passed table before loading; when False, loaded
        ''' rows are added to or merged with the rows already there. The field starts False and only
        ''' the parameterless constructor sets it to True.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Leaves connection, adapter and commands unbuilt; each is created on first use through
        ''' its property. Setting ClearBeforeFill to True here makes Fill and FillBy replace the
        ''' table's contents by default rather than add to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Lazy accessor whose first read runs InitAdapter. InitAdapter in turn reads Connection,
        ''' so the insert, update and delete commands are bound to whatever connection exists at
        ''' that moment, or to a new one built from settings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Reading builds a connection from the DBConnect setting if none exists yet. Writing
        ''' stores the new connection and then rebinds the adapter's insert, delete and update
        ''' commands and every command in CommandCollection, so no command keeps pointing at the
        ''' previous connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is assigned before Adapter and CommandCollection are touched, because
                ' reading them may run InitAdapter or InitCommandCollection, which read
                ' Connection. With the field already set, those builders pick up the new
                ' connection instead of creating a second one from settings.
                Me._connection = value
                ' InitAdapter creates all three of these commands, so with the shown code each of
                ' these checks passes once the adapter exists.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The loop covers all three entries of CommandCollection. The adapter's
                ' SelectCommand needs no separate rebinding, because this class only ever assigns
                ' it one of these entries.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Protected so that derived classes can reach the prepared queries. The array is built by
        ''' InitCommandCollection on first read and then reused, including the parameter values last
        ''' written into it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Read only by Fill and FillBy. GetData and GetDataBy1 load into a table they create
        ''' themselves, so the flag has no effect on them.
        ''' </summary>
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
        
        ''' <summary>
        ''' Builds the adapter used for loading and for the table and row Update overloads. It adds
        ''' a mapping from the reader's default table name to the DataSet table, plus insert, update
        ''' and delete statements whose parameters are bound to DataRow columns by source column
        ''' name and row version. The order in which parameters are added fixes the indices that
        ''' Insert, Update and Delete write to, so adding or moving one parameter shifts every later
        ''' index those methods use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' A new adapter has no SelectCommand; the fill and get methods assign one from
            ' CommandCollection on each call.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' Table is the name a DataAdapter gives the first result set of a query, so this
            ' mapping routes query results into the DataSet table TmpAuftrag_PositionWahl. Every
            ' column mapping pairs identical names, so result columns land in the DataTable
            ' columns of the same name.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "TmpAuftrag_PositionWahl"
            tableMapping.ColumnMappings.Add("ProgID", "ProgID")
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("AuftragStatus", "AuftragStatus")
            tableMapping.ColumnMappings.Add("SonstKey", "SonstKey")
            tableMapping.ColumnMappings.Add("LfdZaehler", "LfdZaehler")
            tableMapping.ColumnMappings.Add("LfdNummer", "LfdNummer")
            tableMapping.ColumnMappings.Add("ParentLfdNummer", "ParentLfdNummer")
            tableMapping.ColumnMappings.Add("UPosLfdNummer", "UPosLfdNummer")
            tableMapping.ColumnMappings.Add("Zeilentyp", "Zeilentyp")
            tableMapping.ColumnMappings.Add("IsPaketPos", "IsPaketPos")
            tableMapping.ColumnMappings.Add("IsPaketAnfang", "IsPaketAnfang")
            tableMapping.ColumnMappings.Add("FixpreisFlag", "FixpreisFlag")
            tableMapping.ColumnMappings.Add("Alternativ", "Alternativ")
            tableMapping.ColumnMappings.Add("Eventual", "Eventual")
            tableMapping.ColumnMappings.Add("Pauschal", "Pauschal")
            tableMapping.ColumnMappings.Add("HatUnterPos", "HatUnterPos")
            tableMapping.ColumnMappings.Add("IsUnterPos", "IsUnterPos")
            tableMapping.ColumnMappings.Add("ChildsGleich", "ChildsGleich")
            tableMapping.ColumnMappings.Add("ChildsAutoMark", "ChildsAutoMark")
            tableMapping.ColumnMappings.Add("Gewählt", "Gewählt")
            ' The Update(dataSet) overload passes the table name TmpAuftrag_PositionWahl, which
            ' the adapter resolves through this mapping's DataSetTable.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The delete matches a row on every column's original value, so it removes the row
            ' only if no column changed in the database since the row was read. If another change
            ' landed first, zero rows match. During an adapter Update, zero affected rows raises a
            ' DBConcurrencyException for that row unless ContinueUpdateOnError is set.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' ParentLfdNummer is the one column compared with an IS NULL branch, because column =
            ' NULL is never true in SQL, and the @IsNull_ParentLfdNummer flag chooses the branch.
            ' Example: an original value of NULL gives a flag of 1, and the first branch matches a
            ' stored NULL. An original value of '12' gives a flag of 0, so only [ParentLfdNummer]
            ' = '12' can match.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[TmpAuftrag_PositionWahl] WHERE (([ProgID] = @Original_ProgID) A"& _ 
                "ND ([AuftragNr] = @Original_AuftragNr) AND ([AuftragStatus] = @Original_AuftragS"& _ 
                "tatus) AND ([SonstKey] = @Original_SonstKey) AND ([LfdZaehler] = @Original_LfdZa"& _ 
                "ehler) AND ([LfdNummer] = @Original_LfdNummer) AND ((@IsNull_ParentLfdNummer = 1"& _ 
                " AND [ParentLfdNummer] IS NULL) OR ([ParentLfdNummer] = @Original_ParentLfdNumme"& _ 
                "r)) AND ([UPosLfdNummer] = @Original_UPosLfdNummer) AND ([Zeilentyp] = @Original_"& _ 
                "Zeilentyp) AND ([IsPaketPos] = @Original_IsPaketPos) AND ([IsPaketAnfang] = @Ori"& _ 
                "ginal_IsPaketAnfang) AND ([FixpreisFlag] = @Original_FixpreisFlag) AND ([Alterna"& _ 
                "tiv] = @Original_Alternativ) AND ([Eventual] = @Original_Eventual) AND ([Pauscha"& _ 
                "l] = @Original_Pauschal) AND ([HatUnterPos] = @Original_HatUnterPos) AND ([IsUnt"& _ 
                "erPos] = @Original_IsUnterPos) AND ([ChildsGleich] = @Original_ChildsGleich) AND"& _ 
                " ([ChildsAutoMark] = @Original_ChildsAutoMark) AND ([Gewählt] = @Original_Gewähl"& _ 
                "t))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Every parameter here has size 0 and reads DataRowVersion.Original. During an adapter
            ' Update, each one therefore takes the value the row had when it was loaded or last
            ' accepted, not the edited value.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The true argument is SourceColumnNullMapping. It makes the adapter fill this Int
            ' parameter with 1 when the original ParentLfdNummer is DBNull and with 0 otherwise,
            ' instead of copying the column value. It sits at index 6, just before
            ' @Original_ParentLfdNummer at index 7, and the Delete method writes to both of those
            ' indices by hand.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ParentLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ParentLfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UPosLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeilentyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FixpreisFlag", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FixpreisFlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pauschal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pauschal", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HatUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ChildsGleich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsGleich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ChildsAutoMark", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsAutoMark", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gewählt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewählt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The insert is followed in the same batch, after a CR LF, by a SELECT that rereads
            ' the new row by ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer and
            ' UPosLfdNummer. During an adapter Update, that result is copied back into the
            ' DataRow, so values the server stored show up in the table.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[TmpAuftrag_PositionWahl] ([ProgID], [AuftragNr], [AuftragStatu"& _ 
                "s], [SonstKey], [LfdZaehler], [LfdNummer], [ParentLfdNummer], [UPosLfdNummer], ["& _ 
                "Zeilentyp], [IsPaketPos], [IsPaketAnfang], [FixpreisFlag], [Alternativ], [Eventua"& _ 
                "l], [Pauschal], [HatUnterPos], [IsUnterPos], [ChildsGleich], [ChildsAutoMark], ["& _ 
                "Gewählt]) VALUES (@ProgID, @AuftragNr, @AuftragStatus, @SonstKey, @LfdZaehler, @"& _ 
                "LfdNummer, @ParentLfdNummer, @UPosLfdNummer, @Zeilentyp, @IsPaketPos, @IsPaketAn"& _ 
                "fang, @FixpreisFlag, @Alternativ, @Eventual, @Pauschal, @HatUnterPos, @IsUnterPo"& _ 
                "s, @ChildsGleich, @ChildsAutoMark, @Gewählt);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, Lf"& _ 
                "dZaehler, LfdNummer, ParentLfdNummer, UPosLfdNummer, Zeilentyp, IsPaketPos, IsP"& _ 
                "aketAnfang, FixpreisFlag, Alternativ, Eventual, Pauschal, HatUnterPos, IsUnterPo"& _ 
                "s, ChildsGleich, ChildsAutoMark, Gewählt FROM TmpAuftrag_PositionWahl WHERE (Auf"& _ 
                "tragNr = @AuftragNr) AND (AuftragStatus = @AuftragStatus) AND (LfdNummer = @LfdN"& _ 
                "ummer) AND (ProgID = @ProgID) AND (SonstKey = @SonstKey) AND (UPosLfdNummer = @U"& _ 
                "PosLfdNummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters read DataRowVersion.Current, so the row's edited values are sent.
            ' The twenty parameters follow the table's column order at indices 0 to 19, and the
            ' Insert method sets them by those indices.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ParentLfdNummer is the only argument of Insert and Update whose Nothing is accepted
            ' and turned into DBNull. No IsNull flag is needed here because the value is assigned,
            ' not compared.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ParentLfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FixpreisFlag", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FixpreisFlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pauschal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pauschal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HatUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsGleich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsGleich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsAutoMark", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsAutoMark", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewählt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewählt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The update sets all twenty columns from current values, key columns included, and
            ' finds the row by the same full original-value match as the delete, so changing a key
            ' column in the DataRow is applied as well. Its trailing SELECT rereads the row by the
            ' new key values, which is why the refresh part uses the unprefixed parameters.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[TmpAuftrag_PositionWahl] SET [ProgID] = @ProgID, [AuftragNr] = @Auf"& _ 
                "tragNr, [AuftragStatus] = @AuftragStatus, [SonstKey] = @SonstKey, [LfdZaehler] ="& _ 
                " @LfdZaehler, [LfdNummer] = @LfdNummer, [ParentLfdNummer] = @ParentLfdNummer, [U"& _ 
                "PosLfdNummer] = @UPosLfdNummer, [Zeilentyp] = @Zeilentyp, [IsPaketPos] = @IsPake"& _ 
                "tPos, [IsPaketAnfang] = @IsPaketAnfang, [FixpreisFlag] = @FixpreisFlag, [Alternat"& _ 
                "iv] = @Alternativ, [Eventual] = @Eventual, [Pauschal] = @Pauschal, [HatUnterPos]"& _ 
                " = @HatUnterPos, [IsUnterPos] = @IsUnterPos, [ChildsGleich] = @ChildsGleich, [Ch"& _ 
                "ildsAutoMark] = @ChildsAutoMark, [Gewählt] = @Gewählt WHERE (([ProgID] = @Origin"& _ 
                "al_ProgID) AND ([AuftragNr] = @Original_AuftragNr) AND ([AuftragStatus] = @Origi"& _ 
                "nal_AuftragStatus) AND ([SonstKey] = @Original_SonstKey) AND ([LfdZaehler] = @Or"& _ 
                "iginal_LfdZaehler) AND ([LfdNummer] = @Original_LfdNummer) AND ((@IsNull_ParentL"& _ 
                "fdNummer = 1 AND [ParentLfdNummer] IS NULL) OR ([ParentLfdNummer] = @Original_Pa"& _ 
                "rentLfdNummer)) AND ([UPosLfdNummer] = @Original_UPosLfdNummer) AND ([Zeilentyp]"& _ 
                " = @Original_Zeilentyp) AND ([IsPaketPos] = @Original_IsPaketPos) AND ([IsPaketA"& _ 
                "nfang] = @Original_IsPaketAnfang) AND ([FixpreisFlag] = @Original_FixpreisFlag) "& _ 
                "AND ([Alternativ] = @Original_Alternativ) AND ([Eventual] = @Original_Eventual) "& _ 
                "AND ([Pauschal] = @Original_Pauschal) AND ([HatUnterPos] = @Original_HatUnterPos"& _ 
                ") AND ([IsUnterPos] = @Original_IsUnterPos) AND ([ChildsGleich] = @Original_Chil"& _ 
                "dsGleich) AND ([ChildsAutoMark] = @Original_ChildsAutoMark) AND ([Gewählt] = @Or"& _ 
                "iginal_Gewählt));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, LfdZaehler, LfdN"& _ 
                "ummer, ParentLfdNummer, UPosLfdNummer, Zeilentyp, IsPaketPos, IsPaketAnfang, Fix"& _ 
                "preisFlag, Alternativ, Eventual, Pauschal, HatUnterPos, IsUnterPos, ChildsGleich"& _ 
                ", ChildsAutoMark, Gewählt FROM TmpAuftrag_PositionWahl WHERE (AuftragNr = @Auftra"& _ 
                "gNr) AND (AuftragStatus = @AuftragStatus) AND (LfdNummer = @LfdNummer) AND (ProgI"& _ 
                "D = @ProgID) AND (SonstKey = @SonstKey) AND (UPosLfdNummer = @UPosLfdNummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indices 0 to 19 carry the new values and indices 20 to 40 carry the originals, with
            ' the IsNull flag at 26 and the original ParentLfdNummer at 27. The direct Update
            ' method writes to exactly these indices.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ParentLfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FixpreisFlag", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FixpreisFlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pauschal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pauschal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HatUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsGleich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsGleich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsAutoMark", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsAutoMark", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewählt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewählt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragStatus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' As in the delete command, the adapter fills this flag from whether the original
            ' ParentLfdNummer is DBNull, not from the column value itself.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ParentLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ParentLfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ParentLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UPosLfdNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeilentyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FixpreisFlag", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FixpreisFlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Alternativ", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Alternativ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Eventual", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Eventual", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pauschal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pauschal", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HatUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ChildsGleich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsGleich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ChildsAutoMark", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsAutoMark", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gewählt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewählt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Creates the connection from the DBConnect application setting without opening it. A
        ''' wrong connection string therefore shows up only at the first Open or Fill, not here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' In Visual Basic the 2 is the upper index, so this array has three slots, 0 to 2, and
            ' all three are filled below.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Command 0 has no WHERE clause and no parameters. It backs Fill and GetData, which
            ' therefore load the whole table.
            Me._commandCollection(0).CommandText = "SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, LfdZaehler, LfdNummer, ParentL"& _ 
                "fdNummer, UPosLfdNummer, Zeilentyp, IsPaketPos, IsPaketAnfang, FixpreisFlag, Alt"& _ 
                "ernativ, Eventual, Pauschal, HatUnterPos, IsUnterPos, ChildsGleich, ChildsAutoMa"& _ 
                "rk, Gewählt FROM dbo.TmpAuftrag_PositionWahl"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' Command 1 matches on only four columns, so one call removes every row sharing
            ' ProgID, AuftragNr, AuftragStatus and SonstKey, whatever LfdNummer or the other
            ' columns hold. It has no original-value check on the remaining columns.
            Me._commandCollection(1).CommandText = "DELETE FROM [dbo].[TmpAuftrag_PositionWahl] WHERE (([ProgID] = @Original_ProgID) A"& _ 
                "ND ([AuftragNr] = @Original_AuftragNr) AND ([AuftragStatus] = @Original_AuftragS"& _ 
                "tatus) AND ([SonstKey] = @Original_SonstKey))"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            ' The index order 0 to 3 matches the indices DeletePosWahlDaten writes to. These
            ' parameters pass sizes of 50, 15, 4 and 20, where InitAdapter passes 0.
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Command 2 returns the same columns as command 0, filtered by equality on the same
            ' four columns as command 1. FillBy and GetDataBy1 set its four parameters by index 0
            ' to 3.
            Me._commandCollection(2).CommandText = "SELECT ProgID, AuftragNr, AuftragStatus, SonstKey, LfdZaehler, LfdNummer, ParentL"& _ 
                "fdNummer, UPosLfdNummer, Zeilentyp, IsPaketPos, IsPaketAnfang, FixpreisFlag, Alt"& _ 
                "ernativ, Eventual, Pauschal, HatUnterPos, IsUnterPos, ChildsGleich, ChildsAutoMa"& _ 
                "rk, Gewählt FROM dbo.TmpAuftrag_PositionWahl WHERE ProgID=@ProgID AND AuftragNr="& _ 
                "@AuftragNr AND AuftragStatus=@AuftragStatus AND SonstKey=@SonstKey"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            ' These parameters name DataRowVersion.Current, but the version plays no part because
            ' the command only runs as a SelectCommand. The calling methods assign the values
            ' directly.
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragStatus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Loads every row of the table into the given DataTable through command 0 and returns the
        ''' count the adapter reports as added or refreshed. The adapter opens and closes the
        ''' connection itself when it finds it closed. With ClearBeforeFill False, incoming rows are
        ''' merged by the DataTable's primary key if it has one, and otherwise appended.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable) As Integer
            ' SelectCommand must be set on every call because FillBy and GetDataBy1 leave it
            ' pointing at command 2. Without this line, Fill would rerun the last filtered query
            ' with its old parameter values.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                ' Calling Clear on a Nothing dataTable throws a NullReferenceException before any
                ' query is sent.
                dataTable.Clear
            End If
            ' An empty database table gives 0, and the DataTable is left empty, or unchanged when
            ' it was not cleared.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Runs the same query as Fill, but into a freshly created table that it returns.
        ''' ClearBeforeFill does not apply, and the adapter's row count is not returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable = New tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Loads only the rows matching all four values into the given table. Each string argument
        ''' is checked for Nothing and rejected with an ArgumentNullException before anything is
        ''' sent; under the plain equality in the WHERE clause, a NULL could not match a row anyway.
        ''' AuftragStatus is an Integer and cannot be Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable, ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As Integer
            ' The values are written into the shared command 2 and stay there after the call, so
            ' the next FillBy or GetDataBy1 overwrites them. A throw on a later argument leaves
            ' the earlier parameters already changed.
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
            ' Example: FillBy(table, "P1", "A100", 2, "X") sets parameters 0 to 3 to "P1", "A100",
            ' 2 and "X". The select then returns only rows where all four columns equal those
            ' values.
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(AuftragStatus,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            ' Clearing happens only after every argument has passed its check, so a rejected call
            ' leaves the table's rows untouched.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Applies the same filtered query and argument checks as FillBy, but returns a new table
        ''' holding only the matching rows. A key combination with no rows gives an empty table, not
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy1(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String) As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
            Dim dataTable As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable = New tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends every added, modified and deleted row of the table through the adapter, which
        ''' chooses InsertCommand, UpdateCommand or DeleteCommand by row state and returns the total
        ''' rows affected. Unchanged rows are skipped. The adapter accepts each row's changes after
        ''' it succeeds, so an immediate second call sends nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblTmpAuftrag_PositionWahl.TmpAuftrag_PositionWahlDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Works on the TmpAuftrag_PositionWahl table inside a typed DataSet. The name passed here
        ''' matches the mapping's DataSetTable, so the adapter finds that table and handles its rows
        ''' as the table overload does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblTmpAuftrag_PositionWahl) As Integer
            Return Me.Adapter.Update(dataSet, "TmpAuftrag_PositionWahl")
        End Function
        
        ''' <summary>
        ''' Wraps a single row in a one-element array so the adapter's array overload handles it.
        ''' The row must carry the columns named in the command parameters, because the values are
        ''' read by source column name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Sends only the given rows, each according to its own row state; rows in the Unchanged
        ''' state pass through without a command.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes the one row whose stored values all equal the given originals and returns the
        ''' number of rows removed, which is 0 when any value no longer matches. It fills the
        ''' adapter's DeleteCommand by index, in the order InitAdapter added the parameters, and
        ''' runs it directly rather than through adapter Update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As String, ByVal Original_ParentLfdNummer As String, ByVal Original_UPosLfdNummer As Integer, ByVal Original_Zeilentyp As Integer, ByVal Original_IsPaketPos As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_FixpreisFlag As Short, ByVal Original_Alternativ As Boolean, ByVal Original_Eventual As Boolean, ByVal Original_Pauschal As Boolean, ByVal Original_HatUnterPos As Boolean, ByVal Original_IsUnterPos As Boolean, ByVal Original_ChildsGleich As Boolean, ByVal Original_ChildsAutoMark As Boolean, ByVal Original_Gewählt As Boolean) As Integer
            ' Every string argument except Original_ParentLfdNummer must not be Nothing. A Nothing
            ' throws before the connection is touched, but parameters already set keep their new
            ' values.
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
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_LfdZaehler,Integer)
            If (Original_LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LfdNummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_LfdNummer,String)
            End If
            ' Here the code does by hand what SourceColumnNullMapping does for the adapter.
            ' Example: Original_ParentLfdNummer set to Nothing puts 1 at index 6 and DBNull at
            ' index 7, so the IS NULL branch matches. Set to "12", it puts 0 and "12" there, so
            ' only an exact match counts.
            If (Original_ParentLfdNummer Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ParentLfdNummer,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_UPosLfdNummer,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Zeilentyp,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_IsPaketPos,Boolean)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_FixpreisFlag,Short)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Alternativ,Boolean)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Eventual,Boolean)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Pauschal,Boolean)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_HatUnterPos,Boolean)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_IsUnterPos,Boolean)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_ChildsGleich,Boolean)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_ChildsAutoMark,Boolean)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Gewählt,Boolean)
            ' The prior state is captured before opening so the Finally block can restore it. The
            ' connection is closed afterwards only if it was closed before, so a caller who opened
            ' it to run several calls keeps it open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' The check masks the state with Open. Closed (0) And Open (1) gives 0, so Open is
            ' called. An open connection gives 1 and is left as is, even when other bits such as
            ' Executing are also set.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the rows affected by the DELETE. A result of 1 means the
                ' row was found unchanged and removed, and 0 means no row matched.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Adds one row from the given values by running the adapter's InsertCommand directly and
        ''' returns the rows affected by the INSERT, normally 1. The SELECT in the same batch still
        ''' runs, but its rows are not read here. A server-side error surfaces as a SqlException
        ''' after the Finally block has restored the connection state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdZaehler As Integer, ByVal LfdNummer As String, ByVal ParentLfdNummer As String, ByVal UPosLfdNummer As Integer, ByVal Zeilentyp As Integer, ByVal IsPaketPos As Boolean, ByVal IsPaketAnfang As Boolean, ByVal FixpreisFlag As Short, ByVal Alternativ As Boolean, ByVal Eventual As Boolean, ByVal Pauschal As Boolean, ByVal HatUnterPos As Boolean, ByVal IsUnterPos As Boolean, ByVal ChildsGleich As Boolean, ByVal ChildsAutoMark As Boolean, ByVal Gewählt As Boolean) As Integer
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
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(LfdZaehler,Integer)
            If (LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LfdNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(LfdNummer,String)
            End If
            ' A Nothing ParentLfdNummer becomes DBNull, so the column is stored as NULL. Every
            ' other string argument is mandatory.
            If (ParentLfdNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(ParentLfdNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(UPosLfdNummer,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(Zeilentyp,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(IsPaketPos,Boolean)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(FixpreisFlag,Short)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(Alternativ,Boolean)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(Eventual,Boolean)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(Pauschal,Boolean)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(HatUnterPos,Boolean)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(IsUnterPos,Boolean)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(ChildsGleich,Boolean)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(ChildsAutoMark,Boolean)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(Gewählt,Boolean)
            ' Follows the same open-if-closed and restore-in-Finally pattern as Delete, here on
            ' the InsertCommand's connection, which the Connection setter keeps equal to the
            ' shared one.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Changes one row. The first twenty arguments are the new values and the last twenty are
        ''' the values the caller last saw. The row is updated only if all twenty originals still
        ''' match, and the result is 1 or 0 accordingly. New values go to indices 0 to 19 and
        ''' originals to indices 20 to 40.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ProgID As String, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal LfdZaehler As Integer, ByVal LfdNummer As String, ByVal ParentLfdNummer As String, ByVal UPosLfdNummer As Integer, ByVal Zeilentyp As Integer, ByVal IsPaketPos As Boolean, ByVal IsPaketAnfang As Boolean, ByVal FixpreisFlag As Short, ByVal Alternativ As Boolean, ByVal Eventual As Boolean, ByVal Pauschal As Boolean, ByVal HatUnterPos As Boolean, ByVal IsUnterPos As Boolean, ByVal ChildsGleich As Boolean, ByVal ChildsAutoMark As Boolean, ByVal Gewählt As Boolean, ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As String, ByVal Original_ParentLfdNummer As String, ByVal Original_UPosLfdNummer As Integer, ByVal Original_Zeilentyp As Integer, ByVal Original_IsPaketPos As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_FixpreisFlag As Short, ByVal Original_Alternativ As Boolean, ByVal Original_Eventual As Boolean, ByVal Original_Pauschal As Boolean, ByVal Original_HatUnterPos As Boolean, ByVal Original_IsUnterPos As Boolean, ByVal Original_ChildsGleich As Boolean, ByVal Original_ChildsAutoMark As Boolean, ByVal Original_Gewählt As Boolean) As Integer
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
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LfdZaehler,Integer)
            If (LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LfdNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(LfdNummer,String)
            End If
            ' A Nothing new ParentLfdNummer simply stores NULL. No flag is needed because the SET
            ' clause assigns rather than compares.
            If (ParentLfdNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ParentLfdNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UPosLfdNummer,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Zeilentyp,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(IsPaketPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(FixpreisFlag,Short)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Alternativ,Boolean)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Eventual,Boolean)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Pauschal,Boolean)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(HatUnterPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(IsUnterPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ChildsGleich,Boolean)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ChildsAutoMark,Boolean)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Gewählt,Boolean)
            ' The original arguments start at index 20. Because the IsNull flag takes index 26,
            ' each original from Original_ParentLfdNummer on sits one index later than its
            ' position in the argument list.
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_ProgID,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_AuftragStatus,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_LfdZaehler,Integer)
            If (Original_LfdNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LfdNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_LfdNummer,String)
            End If
            ' Example: Original_ParentLfdNummer set to Nothing gives a flag of 1 and DBNull, which
            ' matches a stored NULL. Any string gives a flag of 0 plus that string, which matches
            ' only an equal stored value.
            If (Original_ParentLfdNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_ParentLfdNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_UPosLfdNummer,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_Zeilentyp,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_IsPaketPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_FixpreisFlag,Short)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Alternativ,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Eventual,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Pauschal,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_HatUnterPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_IsUnterPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_ChildsGleich,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_ChildsAutoMark,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_Gewählt,Boolean)
            ' Connection handling is the same as in Delete and Insert. With a closed connection,
            ' each call opens and closes it, so a series of calls repeats that work unless the
            ' caller opens the connection first.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' The count covers the UPDATE statement; the rows returned by the SELECT that
                ' follows in the batch are discarded by ExecuteNonQuery.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Convenience overload for changing the non-key columns. It forwards to the full Update,
        ''' passing the original values of ProgID, AuftragNr, AuftragStatus, SonstKey, LfdNummer and
        ''' UPosLfdNummer as their new values. Those six columns keep their stored values, while
        ''' LfdZaehler, ParentLfdNummer and the flag columns take the given new values. The row is
        ''' still matched on all twenty originals.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal LfdZaehler As Integer, ByVal ParentLfdNummer As String, ByVal Zeilentyp As Integer, ByVal IsPaketPos As Boolean, ByVal IsPaketAnfang As Boolean, ByVal FixpreisFlag As Short, ByVal Alternativ As Boolean, ByVal Eventual As Boolean, ByVal Pauschal As Boolean, ByVal HatUnterPos As Boolean, ByVal IsUnterPos As Boolean, ByVal ChildsGleich As Boolean, ByVal ChildsAutoMark As Boolean, ByVal Gewählt As Boolean, ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As String, ByVal Original_ParentLfdNummer As String, ByVal Original_UPosLfdNummer As Integer, ByVal Original_Zeilentyp As Integer, ByVal Original_IsPaketPos As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_FixpreisFlag As Short, ByVal Original_Alternativ As Boolean, ByVal Original_Eventual As Boolean, ByVal Original_Pauschal As Boolean, ByVal Original_HatUnterPos As Boolean, ByVal Original_IsUnterPos As Boolean, ByVal Original_ChildsGleich As Boolean, ByVal Original_ChildsAutoMark As Boolean, ByVal Original_Gewählt As Boolean) As Integer
            ' Example: to set only Gewählt from False to True, pass the row's current values for
            ' the other thirteen new arguments and for all twenty originals. The forwarded call
            ' then sends each of the six key values twice, once as new value and once as original.
            Return Me.Update(Original_ProgID, Original_AuftragNr, Original_AuftragStatus, Original_SonstKey, LfdZaehler, Original_LfdNummer, ParentLfdNummer, Original_UPosLfdNummer, Zeilentyp, IsPaketPos, IsPaketAnfang, FixpreisFlag, Alternativ, Eventual, Pauschal, HatUnterPos, IsUnterPos, ChildsGleich, ChildsAutoMark, Gewählt, Original_ProgID, Original_AuftragNr, Original_AuftragStatus, Original_SonstKey, Original_LfdZaehler, Original_LfdNummer, Original_ParentLfdNummer, Original_UPosLfdNummer, Original_Zeilentyp, Original_IsPaketPos, Original_IsPaketAnfang, Original_FixpreisFlag, Original_Alternativ, Original_Eventual, Original_Pauschal, Original_HatUnterPos, Original_IsUnterPos, Original_ChildsGleich, Original_ChildsAutoMark, Original_Gewählt)
        End Function
        
        ''' <summary>
        ''' Removes every row for one ProgID, AuftragNr, AuftragStatus and SonstKey combination in
        ''' one statement and returns how many were deleted, 0 when none existed. It runs command 1
        ''' from CommandCollection directly, so neither the adapter nor any loaded DataTable is
        ''' involved, and rows already loaded stay in memory until the caller reloads or removes
        ''' them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeletePosWahlDaten(ByVal Original_ProgID As String, ByVal Original_AuftragNr As String, ByVal Original_AuftragStatus As Integer, ByVal Original_SonstKey As String) As Integer
            ' The command is taken once into a local; its parameters keep the values set here
            ' until the next call.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                command.Parameters(0).Value = CType(Original_ProgID,String)
            End If
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                command.Parameters(1).Value = CType(Original_AuftragNr,String)
            End If
            command.Parameters(2).Value = CType(Original_AuftragStatus,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                command.Parameters(3).Value = CType(Original_SonstKey,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            ' returnValue is declared outside the Try so that Return comes after the Finally
            ' block. If ExecuteNonQuery throws, the exception passes on after the connection state
            ' is restored, and nothing is returned.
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
        ''' Uses the given connection instead of one built from settings. Assigning through the
        ''' Connection setter builds the adapter and the command collection right away, bound to
        ''' con. ClearBeforeFill is not set here, so with this constructor it stays False and Fill
        ''' and FillBy add to the table's existing rows unless the caller sets it.
        ''' </summary>
        Public Sub New(ByVal con As Global.System.Data.SqlClient.SqlConnection)
            MyBase.New
            Me.Connection = con
        End Sub
    End Class
    
End Namespace
