' Reads and writes rows of the KT_AuftragsAnnahme_Park table through ADO.NET SqlClient, serving
' the typed KT_AuftragsAnnahme_ParkDataTable of the AuftragsannahmePark dataset. One
' SqlDataAdapter, built on first use, holds the column mapping and the row-driven DELETE, INSERT
' and UPDATE commands. A lazily built array of ten commands holds the full select, two counts and
' several single-purpose writes. All commands share one connection and, once assigned, one
' transaction, and the Connection and Transaction setters push their value into every command.
' Each direct-call method fills parameters by position, opens the connection only if it was
' closed, and closes it afterwards only in that case.
Option Strict Off
Option Explicit On

Namespace AuftragsannahmeParkTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class KT_AuftragsAnnahme_ParkTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created by InitAdapter on the first read of Adapter and kept afterwards. It holds the
        ''' table mapping and the three write commands that the Update overloads taking a table,
        ''' dataset or rows drive by row state. It has no select of its own: Fill and GetData point
        ''' its SelectCommand at CommandCollection(0) before each use, so the select text lives only
        ''' in the command array.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared by every command this class builds. It stays Nothing until the Connection getter
        ''' first needs it and is then created from the configured connection string. Replacing it
        ''' should go through the Connection setter, which rewires the commands; writing the field
        ''' directly would leave already built commands on the old connection.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Stays Nothing unless a caller assigns Transaction. No method here begins, commits or
        ''' rolls back a transaction, so its whole lifetime belongs to the caller that set it.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Ten commands, indices 0 to 9, all built together by InitCommandCollection. Each public
        ''' query method reaches its command by a fixed index, so inserting or reordering entries
        ''' would silently point every later method at different SQL.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill empties the target table before loading. The field itself starts False,
        ''' but the constructor sets the property to True, so a new instance replaces table contents
        ''' by default rather than merging into them.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Builds nothing but the default for ClearBeforeFill. Adapter, connection and command
        ''' array appear only on first use of Adapter, Connection or CommandCollection, so
        ''' constructing an instance reads no settings and opens no database connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Set here because a Boolean field starts False; without this line Fill would append
            ' to whatever rows the table already holds instead of replacing them.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Lazily built adapter whose getter never returns Nothing, so callers such as the
        ''' Transaction setter can reach its commands without a setup step. The first read also
        ''' creates the connection, because InitAdapter assigns Me.Connection to each write command.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first access builds mapping and all three write commands in one pass. Later
                ' reads reuse the same instance, so parameter objects and their values persist
                ' between calls and each method overwrites every value it relies on before
                ' executing.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                ' The cached instance is returned, so any setting a derived class makes on it,
                ' such as a timeout on one of its commands, survives across later calls.
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' Friend, so code in the same assembly can swap in its own connection, for example one
        ''' already opened and carrying a transaction. The setter rewires the adapter's write
        ''' commands and every array command to the new object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' On the first read the connection is created through InitConnection with the
                ' string from application settings; it is only constructed here, never opened.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' Stored before Adapter is touched. If the adapter does not exist yet, reading
                ' Adapter runs InitAdapter, which reads Me.Connection and therefore picks up this
                ' new value instead of building a second connection from settings.
                Me._connection = value
                ' The three adapter write commands are rewired one by one. The adapter's
                ' SelectCommand is not touched here, but Fill and GetData set it to
                ' CommandCollection(0), which the loop below rewires.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Reading CommandCollection may build the array at this point; since _connection
                ' already holds the new value, freshly created commands start on it and the loop
                ' only reassigns the same connection.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    ' Guards against empty slots. After InitCommandCollection all ten slots hold
                    ' commands, so in practice every entry receives the new connection.
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a transaction enlists every command in it. SqlClient requires that a command
        ''' executing on a connection with an open transaction carry that transaction, and that the
        ''' transaction belong to the command's connection, so a caller sets Connection to the
        ''' transaction's connection first and then this property. Assigning Nothing detaches all
        ''' commands again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' The field is written first so the loop and the three adapter branches all read
                ' one consistent value from Me._transaction.
                Me._transaction = value
                Dim i As Integer = 0
                ' Covers all ten array commands, including slot 0, which Fill hands to the adapter
                ' as its select, so a Fill inside the transaction runs under it as well.
                Do While (i < Me.CommandCollection.Length)
                    ' After InitCommandCollection every slot holds a command, so each one receives
                    ' the transaction here.
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' The Adapter getter builds the adapter when absent, so the first half of this
                ' test always passes; the command checks matter only if a caller has cleared one
                ' of the adapter's commands through the Protected Friend Adapter property.
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    ' DeleteCommand joins the transaction so that both Adapter.Update deletions
                    ' and the Delete method run inside it.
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
        
        ''' <summary>
        ''' Protected, so derived classes can run their own queries on the same shared commands. The
        ''' array is built on first read and then reused, so parameter collections are shared across
        ''' all calls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                ' Built once; the array and its parameter objects serve every later call, and
                ' values from a previous call remain until the next method overwrites them.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Only Fill consults this flag. GetData always loads into a new, empty table, and none of
        ''' the Update, Insert or Delete methods look at it.
        ''' </summary>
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
        ''' Builds the adapter in one pass: the table mapping, then the DELETE, INSERT and UPDATE
        ''' commands with their parameters. The order in which parameters are added here is exactly
        ''' the order the typed Delete, Insert and Update methods index by position, so any change
        ''' to the SQL or to the adds must be mirrored in those methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' Maps the result set the adapter reads onto the typed table, so Fill and Update find
            ' the right table and columns by name without the caller naming them.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' A DataAdapter names the first result set of a select Table; mapping that name to
            ' KT_AuftragsAnnahme_Park sends Fill's rows into the typed table rather than into a
            ' new table called Table.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "KT_AuftragsAnnahme_Park"
            ' Source and dataset names are identical for all 31 columns. The list still decides
            ' how each column is matched; a column missing from it would be handled by the
            ' adapter's missing-mapping action instead of an explicit map.
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("Anlage", "Anlage")
            tableMapping.ColumnMappings.Add("ArbeitsauftragBemerkung", "ArbeitsauftragBemerkung")
            tableMapping.ColumnMappings.Add("KundenNummer", "KundenNummer")
            tableMapping.ColumnMappings.Add("AusstattungsNummer", "AusstattungsNummer")
            tableMapping.ColumnMappings.Add("Termin", "Termin")
            tableMapping.ColumnMappings.Add("Zeit", "Zeit")
            tableMapping.ColumnMappings.Add("Zeitspanne", "Zeitspanne")
            tableMapping.ColumnMappings.Add("Erteilt_Durch", "Erteilt_Durch")
            ' Erteilt_Am arrives from the select as ISNULL(Erteilt_Am, Anlage), so a row stored
            ' without Erteilt_Am still shows its Anlage value in this column after a Fill.
            tableMapping.ColumnMappings.Add("Erteilt_Am", "Erteilt_Am")
            tableMapping.ColumnMappings.Add("B_Suchname", "B_Suchname")
            tableMapping.ColumnMappings.Add("B_KundenNummer", "B_KundenNummer")
            tableMapping.ColumnMappings.Add("B_Anrede", "B_Anrede")
            tableMapping.ColumnMappings.Add("B_Name1", "B_Name1")
            tableMapping.ColumnMappings.Add("B_Name2", "B_Name2")
            tableMapping.ColumnMappings.Add("B_Name3", "B_Name3")
            tableMapping.ColumnMappings.Add("B_Strasse", "B_Strasse")
            tableMapping.ColumnMappings.Add("B_PLZ", "B_PLZ")
            tableMapping.ColumnMappings.Add("B_Ort", "B_Ort")
            tableMapping.ColumnMappings.Add("B_Land", "B_Land")
            tableMapping.ColumnMappings.Add("B_Telefon", "B_Telefon")
            tableMapping.ColumnMappings.Add("B_Handy", "B_Handy")
            tableMapping.ColumnMappings.Add("Erteilt_Wie", "Erteilt_Wie")
            tableMapping.ColumnMappings.Add("Name4", "Name4")
            tableMapping.ColumnMappings.Add("Priorität", "Priorität")
            tableMapping.ColumnMappings.Add("Suchname", "Suchname")
            tableMapping.ColumnMappings.Add("Gewerk", "Gewerk")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("Zuständiger", "Zuständiger")
            tableMapping.ColumnMappings.Add("TerminArtID", "TerminArtID")
            tableMapping.ColumnMappings.Add("Sachbearbeiter", "Sachbearbeiter")
            ' From here on the mapping applies to every Fill and Update this adapter performs,
            ' including Update(dataSet, "KT_AuftragsAnnahme_Park"), which looks the table up by
            ' its dataset-side name.
            Me._adapter.TableMappings.Add(tableMapping)
            ' Used by Adapter.Update for rows in the Deleted state and by the Delete method. It
            ' removes a row only if its stored values still match the originals the caller or the
            ' DataRow supplies.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Reading Me.Connection creates the shared connection on first use; all three write
            ' commands receive the same instance.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Optimistic concurrency: a row is deleted only if ID and 27 further columns still
            ' hold the original values. Each nullable column is tested as (@IsNull_X = 1 AND X IS
            ' NULL) OR (X = @Original_X), because X = NULL never evaluates true in SQL.
            ' ArbeitsauftragBemerkung, Name4 and Erteilt_Am are not tested, so changes to them by
            ' another user do not block the delete.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [KT_AuftragsAnnahme_Park] WHERE (([ID] = @Original_ID) AND ((@IsNull_"& _ 
                "Anlage = 1 AND [Anlage] IS NULL) OR ([Anlage] = @Original_Anlage)) AND ((@IsNull"& _ 
                "_KundenNummer = 1 AND [KundenNummer] IS NULL) OR ([KundenNummer] = @Original_Kun"& _ 
                "denNummer)) AND ((@IsNull_AusstattungsNummer = 1 AND [AusstattungsNummer] IS NUL"& _ 
                "L) OR ([AusstattungsNummer] = @Original_AusstattungsNummer)) AND ((@IsNull_Termi"& _ 
                "n = 1 AND [Termin] IS NULL) OR ([Termin] = @Original_Termin)) AND ((@IsNull_Zeit"& _ 
                " = 1 AND [Zeit] IS NULL) OR ([Zeit] = @Original_Zeit)) AND ((@IsNull_Zeitspanne "& _ 
                "= 1 AND [Zeitspanne] IS NULL) OR ([Zeitspanne] = @Original_Zeitspanne)) AND ((@I"& _ 
                "sNull_Erteilt_Durch = 1 AND [Erteilt_Durch] IS NULL) OR ([Erteilt_Durch] = @Orig"& _ 
                "inal_Erteilt_Durch)) AND ((@IsNull_B_Suchname = 1 AND [B_Suchname] IS NULL) OR ("& _ 
                "[B_Suchname] = @Original_B_Suchname)) AND ((@IsNull_B_KundenNummer = 1 AND [B_Ku"& _ 
                "ndenNummer] IS NULL) OR ([B_KundenNummer] = @Original_B_KundenNummer)) AND ((@Is"& _ 
                "Null_B_Anrede = 1 AND [B_Anrede] IS NULL) OR ([B_Anrede] = @Original_B_Anrede)) "& _ 
                "AND ((@IsNull_B_Name1 = 1 AND [B_Name1] IS NULL) OR ([B_Name1] = @Original_B_Nam"& _ 
                "e1)) AND ((@IsNull_B_Name2 = 1 AND [B_Name2] IS NULL) OR ([B_Name2] = @Original_"& _ 
                "B_Name2)) AND ((@IsNull_B_Name3 = 1 AND [B_Name3] IS NULL) OR ([B_Name3] = @Orig"& _ 
                "inal_B_Name3)) AND ((@IsNull_B_Strasse = 1 AND [B_Strasse] IS NULL) OR ([B_Stras"& _ 
                "se] = @Original_B_Strasse)) AND ((@IsNull_B_PLZ = 1 AND [B_PLZ] IS NULL) OR ([B_"& _ 
                "PLZ] = @Original_B_PLZ)) AND ((@IsNull_B_Ort = 1 AND [B_Ort] IS NULL) OR ([B_Ort"& _ 
                "] = @Original_B_Ort)) AND ((@IsNull_B_Land = 1 AND [B_Land] IS NULL) OR ([B_Land"& _ 
                "] = @Original_B_Land)) AND ((@IsNull_B_Telefon = 1 AND [B_Telefon] IS NULL) OR ("& _ 
                "[B_Telefon] = @Original_B_Telefon)) AND ((@IsNull_B_Handy = 1 AND [B_Handy] IS N"& _ 
                "ULL) OR ([B_Handy] = @Original_B_Handy)) AND ((@IsNull_Erteilt_Wie = 1 AND [Erte"& _ 
                "ilt_Wie] IS NULL) OR ([Erteilt_Wie] = @Original_Erteilt_Wie)) AND ((@IsNull_Prio"& _ 
                "rität = 1 AND [Priorität] IS NULL) OR ([Priorität] = @Original_Priorität)) AND ("& _ 
                "(@IsNull_Suchname = 1 AND [Suchname] IS NULL) OR ([Suchname] = @Original_Suchnam"& _ 
                "e)) AND ((@IsNull_Gewerk = 1 AND [Gewerk] IS NULL) OR ([Gewerk] = @Original_Gewe"& _ 
                "rk)) AND ((@IsNull_Status = 1 AND [Status] IS NULL) OR ([Status] = @Original_Stat"& _ 
                "us)) AND ((@IsNull_Zuständiger = 1 AND [Zuständiger] IS NULL) OR ([Zuständiger] "& _ 
                "= @Original_Zuständiger)) AND ((@IsNull_TerminArtID = 1 AND [TerminArtID] IS NUL"& _ 
                "L) OR ([TerminArtID] = @Original_TerminArtID)) AND ((@IsNull_Sachbearbeiter = 1 "& _ 
                "AND [Sachbearbeiter] IS NULL) OR ([Sachbearbeiter] = @Original_Sachbearbeiter)))"& _ 
                ""
            ' Plain SQL text. The text binds parameters by name, while the Delete method fills
            ' them by position, so the add order below must stay exactly as written.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Original row version: when Adapter.Update deletes a row, the key comes from the
            ' values the row had when loaded, not from any later edits to the DataRow.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The true argument sets SourceColumnNullMapping: during Adapter.Update this Int
            ' parameter receives 1 when the original Anlage is null and 0 otherwise, switching
            ' between the IS NULL branch and the equality branch of the WHERE clause.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Anlage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Paired with @IsNull_Anlage. For a null original it carries DBNull; the equality
            ' branch then evaluates to unknown and only the IS NULL branch can match.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlage", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Every IsNull flag is an Int whatever the column's own type, since it only ever holds
            ' 0 or 1.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Termin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Size 0 lets SqlClient size the NVarChar from the value at execution time. Termin is
            ' compared as text, so an empty string is a real value distinct from NULL and matches
            ' only rows holding the empty string.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Termin", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeit", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitspanne", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Erteilt_Durch", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Erteilt_Durch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Suchname", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Anrede", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Anrede", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Strasse", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Strasse", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_PLZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_PLZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Ort", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Ort", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Land", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Land", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Telefon", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Telefon", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Handy", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Handy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Erteilt_Wie", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Erteilt_Wie", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Priorität", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' TinyInt matches the Byte values the Delete method passes, range 0 to 255; a
            ' Nullable(Of Byte) without a value sends DBNull together with flag 1.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Priorität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Suchname", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gewerk", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gewerk", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Status compares as Int, so its original is a whole number or NULL, and the matching
            ' IsNull flag decides which branch of its test is live.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuständiger", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuständiger", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sachbearbeiter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' Last of 55 delete parameters: index 0 is Original_ID and indices 1 to 54 are 27
            ' flag/value pairs, flag at the odd index, value at the following even one. The Delete
            ' method relies on exactly this layout.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Used by Adapter.Update for Added rows and by the Insert method. ID is absent from
            ' the column list, so the database supplies it.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' After inserting 29 columns, the batch selects the new row by SCOPE_IDENTITY(), the
            ' identity value produced in the same scope. Through Adapter.Update that returned row
            ' is copied back into the DataRow, so the new ID and the ISNULL(Erteilt_Am, Anlage)
            ' value appear without a separate Fill. Erteilt_Am receives no value from this command
            ' and reads back as Anlage whenever it is NULL.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [KT_AuftragsAnnahme_Park] ([Anlage], [ArbeitsauftragBemerkung], [Kund"& _ 
                "enNummer], [AusstattungsNummer], [Termin], [Zeit], [Zeitspanne], [Erteilt_Durch]"& _ 
                ", [B_Suchname], [B_KundenNummer], [B_Anrede], [B_Name1], [B_Name2], [B_Name3], ["& _ 
                "B_Strasse], [B_PLZ], [B_Ort], [B_Land], [B_Telefon], [B_Handy], [Erteilt_Wie], [N"& _ 
                "ame4], [Priorität], [Suchname], [Gewerk], [Status], [Zuständiger], [TerminArtID]"& _ 
                ", [Sachbearbeiter]) VALUES (@Anlage, @ArbeitsauftragBemerkung, @KundenNummer, @A"& _ 
                "usstattungsNummer, @Termin, @Zeit, @Zeitspanne, @Erteilt_Durch, @B_Suchname, @B_"& _ 
                "KundenNummer, @B_Anrede, @B_Name1, @B_Name2, @B_Name3, @B_Strasse, @B_PLZ, @B_Or"& _ 
                "t, @B_Land, @B_Telefon, @B_Handy, @Erteilt_Wie, @Name4, @Priorität, @Suchname, @G"& _ 
                "ewerk, @Status, @Zuständiger, @TerminArtID, @Sachbearbeiter);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, Anlage, ArbeitsauftragBemerkung, KundenNum"& _ 
                "mer, AusstattungsNummer, Termin, Zeit, Zeitspanne, Erteilt_Durch, ISNULL(Erteilt"& _ 
                "_Am, Anlage) AS Erteilt_Am, B_Suchname, B_KundenNummer, B_Anrede, B_Name1, B_Nam"& _ 
                "e2, B_Name3, B_Strasse, B_PLZ, B_Ort, B_Land, B_Telefon, B_Handy, Erteilt_Wie, Na"& _ 
                "me4, Priorität, Suchname, Gewerk, Status, Zuständiger, TerminArtID, Sachbearbeit"& _ 
                "er FROM KT_AuftragsAnnahme_Park WHERE (ID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters take the Current row version, the values the DataRow holds now;
            ' with size 0 each is sized from its value at execution.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlage", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitsauftragBemerkung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsauftragBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Termin", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeit", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Durch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Anrede", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Strasse", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_PLZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Ort", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Land", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Telefon", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Handy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Wie", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Name4 is sent as the Text type rather than NVarChar. A Text value cannot be compared
            ' with = in T-SQL, and Name4 appears in no WHERE clause of the update or delete.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name4", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Priorität travels as TinyInt, so only Byte values 0 to 255 fit; the Insert method
            ' hands over the Nullable's Byte value directly.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Priorität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewerk", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuständiger", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' 29 insert parameters, index 0 Anlage through 28 Sachbearbeiter, in the same order as
            ' the INSERT column list and as the Insert method's assignments.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Used by Adapter.Update for Modified rows and by the two typed Update methods. It
            ' writes all 29 data columns and checks the originals the same way the delete does.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' SET writes every data column except ID and Erteilt_Am, and the WHERE clause repeats
            ' the delete's concurrency test against the original values. The trailing SELECT keyed
            ' by @ID returns the row as stored, which Adapter.Update copies back into the DataRow,
            ' refreshing the computed Erteilt_Am. If another user changed a tested column, zero
            ' rows are affected and Adapter.Update raises DBConcurrencyException instead of
            ' overwriting.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [KT_AuftragsAnnahme_Park] SET [Anlage] = @Anlage, [ArbeitsauftragBemerkung"& _ 
                "] = @ArbeitsauftragBemerkung, [KundenNummer] = @KundenNummer, [AusstattungsNummer"& _ 
                "] = @AusstattungsNummer, [Termin] = @Termin, [Zeit] = @Zeit, [Zeitspanne] = @Zeit"& _ 
                "spanne, [Erteilt_Durch] = @Erteilt_Durch, [B_Suchname] = @B_Suchname, [B_Kunden"& _ 
                "Nummer] = @B_KundenNummer, [B_Anrede] = @B_Anrede, [B_Name1] = @B_Name1, [B_Name"& _ 
                "2] = @B_Name2, [B_Name3] = @B_Name3, [B_Strasse] = @B_Strasse, [B_PLZ] = @B_PLZ,"& _ 
                " [B_Ort] = @B_Ort, [B_Land] = @B_Land, [B_Telefon] = @B_Telefon, [B_Handy] = @B_H"& _ 
                "andy, [Erteilt_Wie] = @Erteilt_Wie, [Name4] = @Name4, [Priorität] = @Priorität, ["& _ 
                "Suchname] = @Suchname, [Gewerk] = @Gewerk, [Status] = @Status, [Zuständiger] = @"& _ 
                "Zuständiger, [TerminArtID] = @TerminArtID, [Sachbearbeiter] = @Sachbearbeiter WH"& _ 
                "ERE (([ID] = @Original_ID) AND ((@IsNull_Anlage = 1 AND [Anlage] IS NULL) OR ([A"& _ 
                "nlage] = @Original_Anlage)) AND ((@IsNull_KundenNummer = 1 AND [KundenNummer] IS"& _ 
                " NULL) OR ([KundenNummer] = @Original_KundenNummer)) AND ((@IsNull_AusstattungsN"& _ 
                "ummer = 1 AND [AusstattungsNummer] IS NULL) OR ([AusstattungsNummer] = @Original"& _ 
                "_AusstattungsNummer)) AND ((@IsNull_Termin = 1 AND [Termin] IS NULL) OR ([Termin"& _ 
                "] = @Original_Termin)) AND ((@IsNull_Zeit = 1 AND [Zeit] IS NULL) OR ([Zeit] = @"& _ 
                "Original_Zeit)) AND ((@IsNull_Zeitspanne = 1 AND [Zeitspanne] IS NULL) OR ([Zeit"& _ 
                "spanne] = @Original_Zeitspanne)) AND ((@IsNull_Erteilt_Durch = 1 AND [Erteilt_Du"& _ 
                "rch] IS NULL) OR ([Erteilt_Durch] = @Original_Erteilt_Durch)) AND ((@IsNull_B_Su"& _ 
                "chname = 1 AND [B_Suchname] IS NULL) OR ([B_Suchname] = @Original_B_Suchname)) A"& _ 
                "ND ((@IsNull_B_KundenNummer = 1 AND [B_KundenNummer] IS NULL) OR ([B_KundenNummer"& _ 
                "] = @Original_B_KundenNummer)) AND ((@IsNull_B_Anrede = 1 AND [B_Anrede] IS NULL"& _ 
                ") OR ([B_Anrede] = @Original_B_Anrede)) AND ((@IsNull_B_Name1 = 1 AND [B_Name1] "& _ 
                "IS NULL) OR ([B_Name1] = @Original_B_Name1)) AND ((@IsNull_B_Name2 = 1 AND [B_Na"& _ 
                "me2] IS NULL) OR ([B_Name2] = @Original_B_Name2)) AND ((@IsNull_B_Name3 = 1 AND "& _ 
                "[B_Name3] IS NULL) OR ([B_Name3] = @Original_B_Name3)) AND ((@IsNull_B_Strasse = "& _ 
                "1 AND [B_Strasse] IS NULL) OR ([B_Strasse] = @Original_B_Strasse)) AND ((@IsNull"& _ 
                "_B_PLZ = 1 AND [B_PLZ] IS NULL) OR ([B_PLZ] = @Original_B_PLZ)) AND ((@IsNull_B_"& _ 
                "Ort = 1 AND [B_Ort] IS NULL) OR ([B_Ort] = @Original_B_Ort)) AND ((@IsNull_B_Land"& _ 
                " = 1 AND [B_Land] IS NULL) OR ([B_Land] = @Original_B_Land)) AND ((@IsNull_B_Tel"& _ 
                "efon = 1 AND [B_Telefon] IS NULL) OR ([B_Telefon] = @Original_B_Telefon)) AND (("& _ 
                "@IsNull_B_Handy = 1 AND [B_Handy] IS NULL) OR ([B_Handy] = @Original_B_Handy)) A"& _ 
                "ND ((@IsNull_Erteilt_Wie = 1 AND [Erteilt_Wie] IS NULL) OR ([Erteilt_Wie] = @Ori"& _ 
                "ginal_Erteilt_Wie)) AND ((@IsNull_Priorität = 1 AND [Priorität] IS NULL) OR ([Pri"& _ 
                "orität] = @Original_Priorität)) AND ((@IsNull_Suchname = 1 AND [Suchname] IS NULL"& _ 
                ") OR ([Suchname] = @Original_Suchname)) AND ((@IsNull_Gewerk = 1 AND [Gewerk] IS"& _ 
                " NULL) OR ([Gewerk] = @Original_Gewerk)) AND ((@IsNull_Status = 1 AND [Status] I"& _ 
                "S NULL) OR ([Status] = @Original_Status)) AND ((@IsNull_Zuständiger = 1 AND [Zus"& _ 
                "tändiger] IS NULL) OR ([Zuständiger] = @Original_Zuständiger)) AND ((@IsNull_Ter"& _ 
                "minArtID = 1 AND [TerminArtID] IS NULL) OR ([TerminArtID] = @Original_TerminArtI"& _ 
                "D)) AND ((@IsNull_Sachbearbeiter = 1 AND [Sachbearbeiter] IS NULL) OR ([Sachbear"& _ 
                "beiter] = @Original_Sachbearbeiter)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ID, Anlage, Arb"& _ 
                "eitsauftragBemerkung, KundenNummer, AusstattungsNummer, Termin, Zeit, Zeitspanne"& _ 
                ", Erteilt_Durch, ISNULL(Erteilt_Am, Anlage) AS Erteilt_Am, B_Suchname, B_Kunden"& _ 
                "Nummer, B_Anrede, B_Name1, B_Name2, B_Name3, B_Strasse, B_PLZ, B_Ort, B_Land, B_"& _ 
                "Telefon, B_Handy, Erteilt_Wie, Name4, Priorität, Suchname, Gewerk, Status, Zustä"& _ 
                "ndiger, TerminArtID, Sachbearbeiter FROM KT_AuftragsAnnahme_Park WHERE (ID = @ID)"& _ 
                ""
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' First block: 29 new values, Current version, indices 0 to 28, in the same order as
            ' the SET list.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlage", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitsauftragBemerkung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsauftragBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Termin", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeit", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Durch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Anrede", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Strasse", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_PLZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Ort", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Land", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Telefon", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Handy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Wie", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name4", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Priorität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewerk", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuständiger", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 29 opens the WHERE block with the key as originally loaded, so an edit to ID
            ' in the DataRow cannot redirect the update to another row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Indices 30 to 83 hold the same 27 flag/value pairs as the delete, shifted by 29; the
            ' typed Update method fills them in this order.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Anlage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Anlage", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AusstattungsNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Termin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Termin", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeit", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitspanne", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Erteilt_Durch", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Erteilt_Durch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Suchname", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_KundenNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Anrede", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Anrede", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Name3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Strasse", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Strasse", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_PLZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_PLZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Ort", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Ort", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Land", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Land", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Telefon", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Telefon", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_B_Handy", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_B_Handy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Erteilt_Wie", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Erteilt_Wie", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Priorität", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Priorität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Suchname", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Suchname", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gewerk", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gewerk", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuständiger", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuständiger", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TerminArtID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sachbearbeiter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The last pair ends at index 83; only the key for the trailing SELECT follows.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 84, Current version, feeds only the trailing SELECT, so the refreshed row is
            ' fetched by the key the row now carries; the explicit size 4 is the byte width of
            ' Int.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Creates the connection object without opening it. Opening happens per call in the query
        ''' methods, or inside the DataAdapter during Fill and Update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            ' A new, unopened SqlConnection; the Connection setter can later replace it with a
            ' caller's own.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' DBConnect is read from application settings only at this first use; changing the
            ' setting afterwards does not affect an instance that has already built its
            ' connection.
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        ''' <summary>
        ''' Builds the ten query commands, all on the shared connection. Slots 0, 2 and 3 read;
        ''' slots 1 and 4 to 9 write. The public methods bind to fixed slots: Fill and GetData 0,
        ''' DeleteById 1, GetCountMitTermin 2, GetCountOhneTermin 3, InsertData 4,
        ''' UpdateBemAndZspanneAndTerminByID 5, UpdatePrioByID 6, UpdateStatusByID 7,
        ''' UpdateTerminArtByID 8, UpdateZusteandigerByID 9.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' Declaring the upper bound 9 gives ten elements, indices 0 through 9.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(9) {}
            ' Slot 0: the full-table select used by Fill and GetData.
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            ' Each command reads Me.Connection, so all ten end up on the same connection object as
            ' the adapter's write commands.
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects all 31 mapped columns with no WHERE clause, so Fill and GetData load the
            ' whole table. Erteilt_Am falls back to Anlage when NULL, the same expression the
            ' insert and update batches return. The embedded carriage returns and tabs are only
            ' layout inside the SQL text.
            Me._commandCollection(0).CommandText = "SELECT        ID, Anlage, ArbeitsauftragBemerkung, KundenNummer, AusstattungsNu"& _ 
                "mmer, Termin, Zeit, Zeitspanne, Erteilt_Durch, ISNULL(Erteilt_Am, Anlage) AS Ert"& _ 
                "eilt_Am, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&Global.Microsoft.VisualBasic.ChrW(9)&"  B_Suchname, B_KundenNummer, B_Anrede, B_Name1, B_Name2,"& _ 
                " B_Name3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              B_Strasse, B_PLZ, B_Ort, B_Land, B_Telefon, B_Handy, Er"& _ 
                "teilt_Wie, Name4, Priorität, Suchname, Gewerk, Status, Zuständiger, TerminArtID, "& _ 
                "Sachbearbeiter"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            KT_AuftragsAnnahme_Park"
            ' CommandType.Text on every slot: each text is an ad-hoc SQL statement, not a stored
            ' procedure name.
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            ' Slot 1: delete by key, used by DeleteById.
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' Deletes by key alone, without any of the concurrency checks of the adapter's delete
            ' command; an ID that does not exist simply affects zero rows.
            Me._commandCollection(1).CommandText = "DELETE FROM KT_AuftragsAnnahme_Park"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (ID = @ID)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            ' Original version with explicit Int size 4. DeleteById assigns the value directly, so
            ' the row version only matters if this command is ever handed to an adapter.
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Slots 2 and 3 carry no parameters; each counts over the whole table.
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Counts rows whose Termin is a non-empty string. NULL <> '' evaluates to unknown in
            ' SQL, so rows with a NULL Termin are excluded here and from the companion count
            ' below; the two counts together can fall short of the table's row count.
            Me._commandCollection(2).CommandText = "SELECT COUNT(*) FROM KT_AuftragsAnnahme_Park WHERE Termin <> ''"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            ' Counts rows whose Termin equals the empty string. The server ignores trailing blanks
            ' when comparing strings with =, so a Termin of only spaces counts here and not in the
            ' count above.
            Me._commandCollection(3).CommandText = "SELECT COUNT(*) FROM KT_AuftragsAnnahme_Park WHERE Termin = ''"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            ' Slot 4: the full insert used by InsertData.
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            ' Plain INSERT of 30 columns including Erteilt_Am, with no trailing SELECT; InsertData
            ' therefore reports only the affected-row count and does not learn the new ID.
            Me._commandCollection(4).CommandText = "INSERT INTO [KT_AuftragsAnnahme_Park] ([Anlage], [ArbeitsauftragBemerkung], [Kund"& _ 
                "enNummer], [AusstattungsNummer], [Termin], [Zeit], [Zeitspanne], [Erteilt_Durch]"& _ 
                ", [Erteilt_Am], [B_Suchname], [B_KundenNummer], [B_Anrede], [B_Name1], [B_Name2]"& _ 
                ", [B_Name3], [B_Strasse], [B_PLZ], [B_Ort], [B_Land], [B_Telefon], [B_Handy], [Er"& _ 
                "teilt_Wie], [Name4], [Priorität], [Suchname], [Gewerk], [Status], [Zuständiger],"& _ 
                " [TerminArtID], [Sachbearbeiter]) VALUES (@Anlage, @ArbeitsauftragBemerkung, @Ku"& _ 
                "ndenNummer, @AusstattungsNummer, @Termin, @Zeit, @Zeitspanne, @Erteilt_Durch, @E"& _ 
                "rteilt_Am, @B_Suchname, @B_KundenNummer, @B_Anrede, @B_Name1, @B_Name2, @B_Name3"& _ 
                ", @B_Strasse, @B_PLZ, @B_Ort, @B_Land, @B_Telefon, @B_Handy, @Erteilt_Wie, @Name4"& _ 
                ", @Priorität, @Suchname, @Gewerk, @Status, @Zuständiger, @TerminArtID, @Sachbear"& _ 
                "beiter);"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            ' Unlike the adapter's commands, these parameters carry explicit sizes: 8 for
            ' DateTime, 4 for Int, and for text the declared maximum length each value may send.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlage", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' 2147483647 is Int32.MaxValue, which puts no practical cap on the length of the
            ' remark text.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitsauftragBemerkung", Global.System.Data.SqlDbType.NVarChar, 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsauftragBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenNummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusstattungsNummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AusstattungsNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Termin", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeit", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Durch", Global.System.Data.SqlDbType.NVarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Durch", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 8 carries Erteilt_Am, which the adapter's insert does not write; every later
            ' index sits one higher than in Insert, so the two methods' assignments are not
            ' interchangeable.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Am", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Am", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Suchname", Global.System.Data.SqlDbType.NVarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_KundenNummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "B_KundenNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Anrede", Global.System.Data.SqlDbType.NVarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name1", Global.System.Data.SqlDbType.NVarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name2", Global.System.Data.SqlDbType.NVarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Name3", Global.System.Data.SqlDbType.NVarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Strasse", Global.System.Data.SqlDbType.NVarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Strasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The declared sizes bound how much of each string is transmitted: 6 characters for
            ' B_PLZ here, 3 for B_Land, 40 for names, street and town, 80 for the phone columns.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_PLZ", Global.System.Data.SqlDbType.NVarChar, 6, Global.System.Data.ParameterDirection.Input, 0, 0, "B_PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Ort", Global.System.Data.SqlDbType.NVarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Land", Global.System.Data.SqlDbType.NVarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Telefon", Global.System.Data.SqlDbType.NVarChar, 80, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@B_Handy", Global.System.Data.SqlDbType.NVarChar, 80, Global.System.Data.ParameterDirection.Input, 0, 0, "B_Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erteilt_Wie", Global.System.Data.SqlDbType.NVarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Erteilt_Wie", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Name4 again as Text, sized at Int32.MaxValue.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name4", Global.System.Data.SqlDbType.Text, 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "Name4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Size 1 is the byte width of TinyInt.
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Priorität", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname", Global.System.Data.SqlDbType.NVarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchname", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewerk", Global.System.Data.SqlDbType.NVarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewerk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuständiger", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminArtID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Slot 5: used by UpdateBemAndZspanneAndTerminByID.
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            ' Rewrites four fields of one row by key: remark, Zeitspanne, Termin and Zeit. No
            ' original values are checked, so the last writer wins, and all other columns stay
            ' untouched.
            Me._commandCollection(5).CommandText = "UPDATE       KT_AuftragsAnnahme_Park"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                ArbeitsauftragBemerk"& _ 
                "ung = @Bemerkung, Zeitspanne = @Zeitspanne, Termin = @Termin, Zeit = @Zeit"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHER"& _ 
                "E        (ID = @ID)"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            ' The parameter is named @Bemerkung while its source column is
            ' ArbeitsauftragBemerkung; the source column only matters if an adapter ever uses this
            ' command.
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.NVarChar, 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsauftragBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeitspanne", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitspanne", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Termin", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Termin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeit", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Index 4 is the key. The SQL binds by name, so this index order serves only the
            ' positional assignments in UpdateBemAndZspanneAndTerminByID.
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Slot 6: used by UpdatePrioByID.
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            ' Sets only Priorität of one row by key; a NULL value clears the priority.
            Me._commandCollection(6).CommandText = "UPDATE       KT_AuftragsAnnahme_Park"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                Priorität = @Prio"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE"& _ 
                "        (ID = @ID)"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            ' @Prio is sized 1 byte, the width of TinyInt.
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Prio", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Priorität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Slot 7: used by UpdateStatusByID.
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            ' Sets only Status of one row by key, as an Int or NULL.
            Me._commandCollection(7).CommandText = "UPDATE       KT_AuftragsAnnahme_Park"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                Status = @Status"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE "& _ 
                "       (ID = @ID)"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Slot 8: used by UpdateTerminArtByID.
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            ' The T-SQL UPDATE ... FROM form names the target table in its FROM clause with no
            ' join, so only the row whose ID equals @ID is changed, the same effect as a plain
            ' UPDATE with that WHERE.
            Me._commandCollection(8).CommandText = "UPDATE [KT_AuftragsAnnahme_Park] SET [TerminArtID] = @TerminArtID FROM KT_Auftrag"& _ 
                "sAnnahme_Park WHERE (ID = @ID)"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminArtID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminArtID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Slot 9, the last element of the array: used by UpdateZusteandigerByID.
            Me._commandCollection(9) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(9).Connection = Me.Connection
            ' Same UPDATE ... FROM shape as slot 8, setting Zuständiger. The parameter is spelled
            ' @Zusteandiger while the column is Zuständiger; both spellings must stay as written
            ' to match the SQL text and the source column.
            Me._commandCollection(9).CommandText = "UPDATE [KT_AuftragsAnnahme_Park] SET [Zuständiger]=@Zusteandiger  FROM KT_Auftrag"& _ 
                "sAnnahme_Park WHERE (ID = @ID)"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            ' NVarChar size 50 bounds the Zuständiger text sent.
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zusteandiger", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuständiger", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Loads the whole table into the caller's typed table with slot 0 and returns what
        ''' DataAdapter.Fill reports, the number of rows added or refreshed. With ClearBeforeFill
        ''' False and a primary key on the table, matching rows are refreshed in place rather than
        ''' added twice.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable) As Integer
            ' Reassigned on every call because InitAdapter gives the adapter no select; a derived
            ' class changing the select only has to change slot 0.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Clear also drops pending changes, so unsaved edits in the table are lost when the
            ' flag is True.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The adapter opens the connection if it is closed and closes it again afterwards; an
            ' already open connection, for example one carrying a transaction, is left open.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns a new typed table holding every row; ClearBeforeFill does not apply because the
        ''' table starts empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable
            ' Reassigning the select here keeps GetData independent of any earlier Fill.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table per call: the caller owns it, and it shares no rows or pending changes
            ' with tables returned earlier.
            Dim dataTable As AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable = New AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable()
            ' The Fill count is discarded; callers read the row count from the returned table.
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends every pending change in the table: Added rows through InsertCommand, Modified
        ''' through UpdateCommand, Deleted through DeleteCommand; Unchanged rows send nothing.
        ''' Returns the number of rows affected. A statement affecting zero rows raises
        ''' DBConcurrencyException at that row, and rows sent before it stay written unless a
        ''' surrounding transaction is rolled back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As AuftragsannahmePark.KT_AuftragsAnnahme_ParkDataTable) As Integer
            ' Delegates straight to the adapter, so the mapping, the three write commands and any
            ' transaction set through Transaction all apply.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Same as the table overload, for the dataset's KT_AuftragsAnnahme_Park table, found
        ''' through the mapping name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As AuftragsannahmePark) As Integer
            ' The name is the dataset-side table name from the mapping, not the database table;
            ' renaming the typed table means changing this string and the mapping together.
            Return Me.Adapter.Update(dataSet, "KT_AuftragsAnnahme_Park")
        End Function
        
        ''' <summary>
        ''' Updates a single row by wrapping it in a one-element array; its RowState chooses the
        ''' command, and an Unchanged row sends nothing and yields 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Rows are processed in array order, each by its own RowState, so a caller controls the
        ''' sequence of inserts, updates and deletes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Returns the affected-row total across all rows in the array.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes one row directly, outside any DataTable, only if the key and 27 further columns
        ''' still equal the given originals. A string argument of Nothing, or a Nullable without a
        ''' value, asks that the column be NULL; anything else asks for equality. Returns the rows
        ''' affected: 1 on a match, 0 when the row is gone or has been changed since.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ID As Integer, ByVal Original_Anlage As Global.System.Nullable(Of Date), ByVal Original_KundenNummer As Global.System.Nullable(Of Integer), ByVal Original_AusstattungsNummer As Global.System.Nullable(Of Integer), ByVal Original_Termin As String, ByVal Original_Zeit As String, ByVal Original_Zeitspanne As String, ByVal Original_Erteilt_Durch As String, ByVal Original_B_Suchname As String, ByVal Original_B_KundenNummer As Global.System.Nullable(Of Integer), ByVal Original_B_Anrede As String, ByVal Original_B_Name1 As String, ByVal Original_B_Name2 As String, ByVal Original_B_Name3 As String, ByVal Original_B_Strasse As String, ByVal Original_B_PLZ As String, ByVal Original_B_Ort As String, ByVal Original_B_Land As String, ByVal Original_B_Telefon As String, ByVal Original_B_Handy As String, ByVal Original_Erteilt_Wie As String, ByVal Original_Priorität As Global.System.Nullable(Of Byte), ByVal Original_Suchname As String, ByVal Original_Gewerk As String, ByVal Original_Status As Global.System.Nullable(Of Integer), ByVal Original_Zuständiger As String, ByVal Original_TerminArtID As Global.System.Nullable(Of Integer), ByVal Original_Sachbearbeiter As String) As Integer
            ' Index 0 of the delete command. The key is a plain Integer, so it needs no null flag.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Integer)
            ' Pattern for every nullable original: with a value, flag 0 plus the value; without,
            ' flag 1 plus DBNull. Example: Original_Anlage empty gives @IsNull_Anlage = 1 and
            ' @Original_Anlage = DBNull, so only a row whose Anlage IS NULL qualifies.
            If (Original_Anlage.HasValue = true) Then
                ' 0 marks the original as present, so the equality branch of the WHERE clause
                ' decides the match.
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Anlage.Value,Date)
            Else
                ' 1 marks the original as NULL; the DBNull value paired with it makes the equality
                ' branch unknown, so only IS NULL can match.
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_KundenNummer.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_KundenNummer.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_AusstattungsNummer.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            ' Strings use Is Nothing as the null test: Nothing sets flag 1, while an empty string
            ' sets flag 0 and requires Termin to equal '', so the two inputs match different rows.
            If (Original_Termin Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Termin,String)
            End If
            If (Original_Zeit Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Zeit,String)
            End If
            If (Original_Zeitspanne Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Zeitspanne,String)
            End If
            If (Original_Erteilt_Durch Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Erteilt_Durch,String)
            End If
            If (Original_B_Suchname Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_B_Suchname,String)
            End If
            If (Original_B_KundenNummer.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_B_Anrede Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_B_Anrede,String)
            End If
            If (Original_B_Name1 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_B_Name1,String)
            End If
            If (Original_B_Name2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_B_Name2,String)
            End If
            If (Original_B_Name3 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_B_Name3,String)
            End If
            If (Original_B_Strasse Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_B_Strasse,String)
            End If
            If (Original_B_PLZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_B_PLZ,String)
            End If
            If (Original_B_Ort Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_B_Ort,String)
            End If
            If (Original_B_Land Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_B_Land,String)
            End If
            If (Original_B_Telefon Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_B_Telefon,String)
            End If
            If (Original_B_Handy Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_B_Handy,String)
            End If
            If (Original_Erteilt_Wie Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_Erteilt_Wie,String)
            End If
            If (Original_Priorität.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(0,Object)
                ' The Byte cast is the Nullable's own underlying type; the value then goes out as
                ' TinyInt.
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_Priorität.Value,Byte)
            Else
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_Suchname Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_Suchname,String)
            End If
            If (Original_Gewerk Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_Gewerk,String)
            End If
            If (Original_Status.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_Status.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuständiger Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_Zuständiger,String)
            End If
            If (Original_TerminArtID.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_TerminArtID.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_Sachbearbeiter Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_Sachbearbeiter,String)
            End If
            ' Records whether the connection was closed before this call, so the Finally block can
            ' restore exactly that state.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flag set; masking with Open tests only the Open bit, so a state
            ' that combines Open with another flag still counts as open and is not reopened.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Opens the shared connection just for this call, using the connection string from
                ' InitConnection or whatever connection the Connection setter supplied.
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            ' ExecuteNonQuery runs inside Try so the connection is closed again even if the delete
            ' throws, for example on a lost connection or a constraint error.
            Try 
                ' Return inside Try still runs Finally before the method leaves.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only what this call opened. If the caller had the connection open,
                ' perhaps for a transaction, it stays open; any prior state other than Closed is
                ' left as found.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Inserts one row from explicit values through the adapter's INSERT batch, without
        ''' Erteilt_Am. Nothing, or an empty Nullable, becomes DBNull. Returns the rows affected by
        ''' the INSERT, normally 1; ExecuteNonQuery discards the trailing SELECT's row, so the new
        ''' ID does not reach the caller here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Anlage As Global.System.Nullable(Of Date), ByVal ArbeitsauftragBemerkung As String, ByVal KundenNummer As Global.System.Nullable(Of Integer), ByVal AusstattungsNummer As Global.System.Nullable(Of Integer), ByVal Termin As String, ByVal Zeit As String, ByVal Zeitspanne As String, ByVal Erteilt_Durch As String, ByVal B_Suchname As String, ByVal B_KundenNummer As Global.System.Nullable(Of Integer), ByVal B_Anrede As String, ByVal B_Name1 As String, ByVal B_Name2 As String, ByVal B_Name3 As String, ByVal B_Strasse As String, ByVal B_PLZ As String, ByVal B_Ort As String, ByVal B_Land As String, ByVal B_Telefon As String, ByVal B_Handy As String, ByVal Erteilt_Wie As String, ByVal Name4 As String, ByVal Priorität As Global.System.Nullable(Of Byte), ByVal Suchname As String, ByVal Gewerk As String, ByVal Status As Global.System.Nullable(Of Integer), ByVal Zuständiger As String, ByVal TerminArtID As Global.System.Nullable(Of Integer), ByVal Sachbearbeiter As String) As Integer
            ' Each parameter index matches the InsertCommand's add order: 0 Anlage, 1
            ' ArbeitsauftragBemerkung, and so on through 28 Sachbearbeiter.
            If (Anlage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Anlage.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            ' An empty string is stored as an empty string; only Nothing becomes NULL in the
            ' column.
            If (ArbeitsauftragBemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ArbeitsauftragBemerkung,String)
            End If
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (AusstattungsNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Termin Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Zeit,String)
            End If
            If (Zeitspanne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Zeitspanne,String)
            End If
            If (Erteilt_Durch Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Erteilt_Durch,String)
            End If
            If (B_Suchname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(B_Suchname,String)
            End If
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(B_Ort,String)
            End If
            If (B_Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(B_Land,String)
            End If
            If (B_Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(B_Telefon,String)
            End If
            If (B_Handy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(B_Handy,String)
            End If
            If (Erteilt_Wie Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Erteilt_Wie,String)
            End If
            If (Name4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Name4,String)
            End If
            ' Priorität outside 0 to 255 cannot arrive here, since the argument is already a Byte.
            If (Priorität.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Priorität.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Suchname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Suchname,String)
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Gewerk,String)
            End If
            If (Status.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Status.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Zuständiger Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Zuständiger,String)
            End If
            If (TerminArtID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(TerminArtID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Sachbearbeiter,String)
            End If
            ' Same open-if-closed, close-if-opened handling as Delete, on the InsertCommand's
            ' connection, which is the shared one.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery counts rows changed by the INSERT; the SELECT that follows in
                ' the batch returns a row but adds nothing to this count.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Updates one row directly with 29 new values, guarded by the same original-value checks
        ''' as Delete. The new values fill indices 0 to 28, the originals 29 to 83, and ID fills 84
        ''' for the trailing SELECT. Returns 1 when the row still matched its originals and 0 when
        ''' it did not; unlike Adapter.Update, a zero count raises no exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Anlage As Global.System.Nullable(Of Date),  _
                    ByVal ArbeitsauftragBemerkung As String,  _
                    ByVal KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Termin As String,  _
                    ByVal Zeit As String,  _
                    ByVal Zeitspanne As String,  _
                    ByVal Erteilt_Durch As String,  _
                    ByVal B_Suchname As String,  _
                    ByVal B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal B_Anrede As String,  _
                    ByVal B_Name1 As String,  _
                    ByVal B_Name2 As String,  _
                    ByVal B_Name3 As String,  _
                    ByVal B_Strasse As String,  _
                    ByVal B_PLZ As String,  _
                    ByVal B_Ort As String,  _
                    ByVal B_Land As String,  _
                    ByVal B_Telefon As String,  _
                    ByVal B_Handy As String,  _
                    ByVal Erteilt_Wie As String,  _
                    ByVal Name4 As String,  _
                    ByVal Priorität As Global.System.Nullable(Of Byte),  _
                    ByVal Suchname As String,  _
                    ByVal Gewerk As String,  _
                    ByVal Status As Global.System.Nullable(Of Integer),  _
                    ByVal Zuständiger As String,  _
                    ByVal TerminArtID As Global.System.Nullable(Of Integer),  _
                    ByVal Sachbearbeiter As String,  _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_Anlage As Global.System.Nullable(Of Date),  _
                    ByVal Original_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Termin As String,  _
                    ByVal Original_Zeit As String,  _
                    ByVal Original_Zeitspanne As String,  _
                    ByVal Original_Erteilt_Durch As String,  _
                    ByVal Original_B_Suchname As String,  _
                    ByVal Original_B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_B_Anrede As String,  _
                    ByVal Original_B_Name1 As String,  _
                    ByVal Original_B_Name2 As String,  _
                    ByVal Original_B_Name3 As String,  _
                    ByVal Original_B_Strasse As String,  _
                    ByVal Original_B_PLZ As String,  _
                    ByVal Original_B_Ort As String,  _
                    ByVal Original_B_Land As String,  _
                    ByVal Original_B_Telefon As String,  _
                    ByVal Original_B_Handy As String,  _
                    ByVal Original_Erteilt_Wie As String,  _
                    ByVal Original_Priorität As Global.System.Nullable(Of Byte),  _
                    ByVal Original_Suchname As String,  _
                    ByVal Original_Gewerk As String,  _
                    ByVal Original_Status As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Zuständiger As String,  _
                    ByVal Original_TerminArtID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Sachbearbeiter As String,  _
                    ByVal ID As Integer) As Integer
            ' New values carry no flags: Nothing or an empty Nullable sends DBNull and so writes
            ' NULL into the column.
            If (Anlage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Anlage.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ArbeitsauftragBemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ArbeitsauftragBemerkung,String)
            End If
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (AusstattungsNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Termin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Zeit,String)
            End If
            If (Zeitspanne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Zeitspanne,String)
            End If
            If (Erteilt_Durch Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Erteilt_Durch,String)
            End If
            If (B_Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(B_Suchname,String)
            End If
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(B_Ort,String)
            End If
            If (B_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(B_Land,String)
            End If
            If (B_Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(B_Telefon,String)
            End If
            If (B_Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(B_Handy,String)
            End If
            If (Erteilt_Wie Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Erteilt_Wie,String)
            End If
            If (Name4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Name4,String)
            End If
            If (Priorität.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Priorität.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Suchname,String)
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Gewerk,String)
            End If
            If (Status.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Status.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Zuständiger Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Zuständiger,String)
            End If
            If (TerminArtID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(TerminArtID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Sachbearbeiter,String)
            End If
            ' Index 29 pins the WHERE clause to the original key.
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_ID,Integer)
            ' From here each original takes two slots, flag then value, starting at 30.
            ' Original_Anlage absent gives index 30 = 1 and index 31 = DBNull.
            If (Original_Anlage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Anlage.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_AusstattungsNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            ' Example: Original_Termin "A" sets index 36 to 0 and index 37 to "A", so the row
            ' updates only if its Termin still reads "A".
            If (Original_Termin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Termin,String)
            End If
            If (Original_Zeit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_Zeit,String)
            End If
            If (Original_Zeitspanne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_Zeitspanne,String)
            End If
            If (Original_Erteilt_Durch Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_Erteilt_Durch,String)
            End If
            If (Original_B_Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_B_Suchname,String)
            End If
            If (Original_B_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_B_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_B_Anrede,String)
            End If
            If (Original_B_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_B_Name1,String)
            End If
            If (Original_B_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_B_Name2,String)
            End If
            If (Original_B_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_B_Name3,String)
            End If
            If (Original_B_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_B_Strasse,String)
            End If
            If (Original_B_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_B_PLZ,String)
            End If
            If (Original_B_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_B_Ort,String)
            End If
            If (Original_B_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_B_Land,String)
            End If
            If (Original_B_Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_B_Telefon,String)
            End If
            If (Original_B_Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_B_Handy,String)
            End If
            If (Original_Erteilt_Wie Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_Erteilt_Wie,String)
            End If
            If (Original_Priorität.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_Priorität.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Suchname,String)
            End If
            If (Original_Gewerk Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Gewerk,String)
            End If
            If (Original_Status.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Status.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_Zuständiger Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Zuständiger,String)
            End If
            If (Original_TerminArtID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_TerminArtID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Sachbearbeiter,String)
            End If
            ' ID reaches only the trailing SELECT; the UPDATE's WHERE uses Original_ID, so a
            ' different ID here changes which row the batch returns, not which row is updated.
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(ID,Integer)
            ' The UpdateCommand sits on the shared connection, so a transaction set through
            ' Transaction covers this call as well.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' The count covers the UPDATE only; the trailing SELECT adds nothing to it.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Overload for the case where the key does not change: it forwards every argument and
        ''' supplies Original_ID a second time as ID for the trailing SELECT.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Anlage As Global.System.Nullable(Of Date),  _
                    ByVal ArbeitsauftragBemerkung As String,  _
                    ByVal KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Termin As String,  _
                    ByVal Zeit As String,  _
                    ByVal Zeitspanne As String,  _
                    ByVal Erteilt_Durch As String,  _
                    ByVal B_Suchname As String,  _
                    ByVal B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal B_Anrede As String,  _
                    ByVal B_Name1 As String,  _
                    ByVal B_Name2 As String,  _
                    ByVal B_Name3 As String,  _
                    ByVal B_Strasse As String,  _
                    ByVal B_PLZ As String,  _
                    ByVal B_Ort As String,  _
                    ByVal B_Land As String,  _
                    ByVal B_Telefon As String,  _
                    ByVal B_Handy As String,  _
                    ByVal Erteilt_Wie As String,  _
                    ByVal Name4 As String,  _
                    ByVal Priorität As Global.System.Nullable(Of Byte),  _
                    ByVal Suchname As String,  _
                    ByVal Gewerk As String,  _
                    ByVal Status As Global.System.Nullable(Of Integer),  _
                    ByVal Zuständiger As String,  _
                    ByVal TerminArtID As Global.System.Nullable(Of Integer),  _
                    ByVal Sachbearbeiter As String,  _
                    ByVal Original_ID As Integer,  _
                    ByVal Original_Anlage As Global.System.Nullable(Of Date),  _
                    ByVal Original_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Termin As String,  _
                    ByVal Original_Zeit As String,  _
                    ByVal Original_Zeitspanne As String,  _
                    ByVal Original_Erteilt_Durch As String,  _
                    ByVal Original_B_Suchname As String,  _
                    ByVal Original_B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Original_B_Anrede As String,  _
                    ByVal Original_B_Name1 As String,  _
                    ByVal Original_B_Name2 As String,  _
                    ByVal Original_B_Name3 As String,  _
                    ByVal Original_B_Strasse As String,  _
                    ByVal Original_B_PLZ As String,  _
                    ByVal Original_B_Ort As String,  _
                    ByVal Original_B_Land As String,  _
                    ByVal Original_B_Telefon As String,  _
                    ByVal Original_B_Handy As String,  _
                    ByVal Original_Erteilt_Wie As String,  _
                    ByVal Original_Priorität As Global.System.Nullable(Of Byte),  _
                    ByVal Original_Suchname As String,  _
                    ByVal Original_Gewerk As String,  _
                    ByVal Original_Status As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Zuständiger As String,  _
                    ByVal Original_TerminArtID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Sachbearbeiter As String) As Integer
            ' Original_ID appears twice, once as the WHERE key at index 29 and once as the select
            ' key at index 84.
            Return Me.Update(Anlage, ArbeitsauftragBemerkung, KundenNummer, AusstattungsNummer, Termin, Zeit, Zeitspanne, Erteilt_Durch, B_Suchname, B_KundenNummer, B_Anrede, B_Name1, B_Name2, B_Name3, B_Strasse, B_PLZ, B_Ort, B_Land, B_Telefon, B_Handy, Erteilt_Wie, Name4, Priorität, Suchname, Gewerk, Status, Zuständiger, TerminArtID, Sachbearbeiter, Original_ID, Original_Anlage, Original_KundenNummer, Original_AusstattungsNummer, Original_Termin, Original_Zeit, Original_Zeitspanne, Original_Erteilt_Durch, Original_B_Suchname, Original_B_KundenNummer, Original_B_Anrede, Original_B_Name1, Original_B_Name2, Original_B_Name3, Original_B_Strasse, Original_B_PLZ, Original_B_Ort, Original_B_Land, Original_B_Telefon, Original_B_Handy, Original_Erteilt_Wie, Original_Priorität, Original_Suchname, Original_Gewerk, Original_Status, Original_Zuständiger, Original_TerminArtID, Original_Sachbearbeiter, Original_ID)
        End Function
        
        ''' <summary>
        ''' Deletes the row with the given ID without checking its other columns; returns the number
        ''' of rows removed, 0 when none had that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteById(ByVal ID As Integer) As Integer
            ' Slot 1 of the command array; reading CommandCollection builds all ten commands on
            ' first use.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            ' Overwrites the value left on this shared parameter object by a previous call.
            command.Parameters(0).Value = CType(ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            ' Declared before Try so it can be assigned inside and returned after Finally has
            ' restored the connection; if ExecuteNonQuery throws, the exception passes on instead.
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            ' Returned after the connection state is restored: 0, or the number of rows carrying
            ' this ID.
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns the number of rows with a non-empty Termin as a boxed Integer. Nothing would
        ''' signal a NULL scalar, but COUNT(*) yields one row holding 0 even on an empty table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetCountMitTermin() As Object
            ' Slot 2 has no parameters, so the method goes straight to connection handling.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(2)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                ' ExecuteScalar takes the first column of the first row, here the single count.
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            ' Maps both a missing result and DBNull to Nothing so callers test one case; the
            ' Object return type leaves converting the count to the caller.
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        ''' <summary>
        ''' Returns the number of rows whose Termin equals the empty string, with the same
        ''' Nothing/DBNull handling as GetCountMitTermin. Rows with a NULL Termin appear in neither
        ''' count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function GetCountOhneTermin() As Object
            ' Slot 3, the empty-Termin count.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(3)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Object
            Try 
                returnValue = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            ' Same normalisation as in GetCountMitTermin: a missing or DBNull scalar becomes
            ' Nothing.
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        ''' <summary>
        ''' Inserts one row with all 30 values, including Erteilt_Am, through slot 4. Nothing, or an
        ''' empty Nullable, becomes DBNull. Returns the affected-row count only; unlike the adapter
        ''' path it reads nothing back, so the new ID is not returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function InsertData( _
                    ByVal Anlage As Global.System.Nullable(Of Date),  _
                    ByVal ArbeitsauftragBemerkung As String,  _
                    ByVal KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Termin As String,  _
                    ByVal Zeit As String,  _
                    ByVal Zeitspanne As String,  _
                    ByVal Erteilt_Durch As String,  _
                    ByVal Erteilt_Am As Global.System.Nullable(Of Date),  _
                    ByVal B_Suchname As String,  _
                    ByVal B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal B_Anrede As String,  _
                    ByVal B_Name1 As String,  _
                    ByVal B_Name2 As String,  _
                    ByVal B_Name3 As String,  _
                    ByVal B_Strasse As String,  _
                    ByVal B_PLZ As String,  _
                    ByVal B_Ort As String,  _
                    ByVal B_Land As String,  _
                    ByVal B_Telefon As String,  _
                    ByVal B_Handy As String,  _
                    ByVal Erteilt_Wie As String,  _
                    ByVal Name4 As String,  _
                    ByVal Priorität As Global.System.Nullable(Of Byte),  _
                    ByVal Suchname As String,  _
                    ByVal Gewerk As String,  _
                    ByVal Status As Global.System.Nullable(Of Integer),  _
                    ByVal Zuständiger As String,  _
                    ByVal TerminArtID As Global.System.Nullable(Of Integer),  _
                    ByVal Sachbearbeiter As String) As Integer
            ' Parameter indices follow slot 4's column list, which places Erteilt_Am at 8; each
            ' later value sits one index higher than in Insert.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(4)
            If (Anlage.HasValue = true) Then
                command.Parameters(0).Value = CType(Anlage.Value,Date)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ArbeitsauftragBemerkung Is Nothing) Then
                command.Parameters(1).Value = Global.System.DBNull.Value
            Else
                command.Parameters(1).Value = CType(ArbeitsauftragBemerkung,String)
            End If
            If (KundenNummer.HasValue = true) Then
                command.Parameters(2).Value = CType(KundenNummer.Value,Integer)
            Else
                command.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (AusstattungsNummer.HasValue = true) Then
                command.Parameters(3).Value = CType(AusstattungsNummer.Value,Integer)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Termin Is Nothing) Then
                command.Parameters(4).Value = Global.System.DBNull.Value
            Else
                command.Parameters(4).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(Zeit,String)
            End If
            If (Zeitspanne Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(Zeitspanne,String)
            End If
            If (Erteilt_Durch Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(Erteilt_Durch,String)
            End If
            ' An empty Erteilt_Am stores NULL, and the select then shows Anlage in its place.
            If (Erteilt_Am.HasValue = true) Then
                command.Parameters(8).Value = CType(Erteilt_Am.Value,Date)
            Else
                command.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (B_Suchname Is Nothing) Then
                command.Parameters(9).Value = Global.System.DBNull.Value
            Else
                command.Parameters(9).Value = CType(B_Suchname,String)
            End If
            If (B_KundenNummer.HasValue = true) Then
                command.Parameters(10).Value = CType(B_KundenNummer.Value,Integer)
            Else
                command.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                command.Parameters(14).Value = Global.System.DBNull.Value
            Else
                command.Parameters(14).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                command.Parameters(16).Value = Global.System.DBNull.Value
            Else
                command.Parameters(16).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                command.Parameters(17).Value = Global.System.DBNull.Value
            Else
                command.Parameters(17).Value = CType(B_Ort,String)
            End If
            If (B_Land Is Nothing) Then
                command.Parameters(18).Value = Global.System.DBNull.Value
            Else
                command.Parameters(18).Value = CType(B_Land,String)
            End If
            If (B_Telefon Is Nothing) Then
                command.Parameters(19).Value = Global.System.DBNull.Value
            Else
                command.Parameters(19).Value = CType(B_Telefon,String)
            End If
            If (B_Handy Is Nothing) Then
                command.Parameters(20).Value = Global.System.DBNull.Value
            Else
                command.Parameters(20).Value = CType(B_Handy,String)
            End If
            If (Erteilt_Wie Is Nothing) Then
                command.Parameters(21).Value = Global.System.DBNull.Value
            Else
                command.Parameters(21).Value = CType(Erteilt_Wie,String)
            End If
            If (Name4 Is Nothing) Then
                command.Parameters(22).Value = Global.System.DBNull.Value
            Else
                command.Parameters(22).Value = CType(Name4,String)
            End If
            If (Priorität.HasValue = true) Then
                command.Parameters(23).Value = CType(Priorität.Value,Byte)
            Else
                command.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Suchname Is Nothing) Then
                command.Parameters(24).Value = Global.System.DBNull.Value
            Else
                command.Parameters(24).Value = CType(Suchname,String)
            End If
            If (Gewerk Is Nothing) Then
                command.Parameters(25).Value = Global.System.DBNull.Value
            Else
                command.Parameters(25).Value = CType(Gewerk,String)
            End If
            If (Status.HasValue = true) Then
                command.Parameters(26).Value = CType(Status.Value,Integer)
            Else
                command.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Zuständiger Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(Zuständiger,String)
            End If
            If (TerminArtID.HasValue = true) Then
                command.Parameters(28).Value = CType(TerminArtID.Value,Integer)
            Else
                command.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Sachbearbeiter Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(Sachbearbeiter,String)
            End If
            ' Slot 4 shares the connection, so the same open-if-closed logic applies, and a
            ' transaction set earlier through Transaction also covers this insert.
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                ' Any failure in the INSERT propagates once Finally has restored the connection
                ' state.
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Sets remark, Zeitspanne, Termin and Zeit of one row by ID through slot 5 and returns the
        ''' rows affected, 0 if the ID is absent. Nothing in any string writes NULL to that column,
        ''' and no original values are checked.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateBemAndZspanneAndTerminByID( _
                    ByVal Bemerkung As String,  _
                    ByVal Zeitspanne As String,  _
                    ByVal Termin As String,  _
                    ByVal Zeit As String,  _
                    ByVal ID As Integer) As Integer
            ' Slot 5; its parameters run Bemerkung, Zeitspanne, Termin, Zeit, ID, the order these
            ' assignments use, which differs from the order of the SET clause.
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(5)
            If (Bemerkung Is Nothing) Then
                command.Parameters(0).Value = Global.System.DBNull.Value
            Else
                command.Parameters(0).Value = CType(Bemerkung,String)
            End If
            If (Zeitspanne Is Nothing) Then
                command.Parameters(1).Value = Global.System.DBNull.Value
            Else
                command.Parameters(1).Value = CType(Zeitspanne,String)
            End If
            If (Termin Is Nothing) Then
                command.Parameters(2).Value = Global.System.DBNull.Value
            Else
                command.Parameters(2).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                command.Parameters(3).Value = Global.System.DBNull.Value
            Else
                command.Parameters(3).Value = CType(Zeit,String)
            End If
            ' ID is a plain Integer, so the key can never be NULL.
            command.Parameters(4).Value = CType(ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                ' The count is the number of rows whose ID matched.
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Sets or clears Priorität of one row through slot 6; an empty Prio writes NULL. Returns
        ''' the rows affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdatePrioByID(ByVal Prio As Global.System.Nullable(Of Byte), ByVal ID As Integer) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(6)
            ' Prio with a value goes out as TinyInt; the Byte type already confines it to 0 to
            ' 255.
            If (Prio.HasValue = true) Then
                command.Parameters(0).Value = CType(Prio.Value,Byte)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            ' The key fills index 1 after the priority; these indices follow the add order in
            ' InitCommandCollection, while the SQL binds @Prio and @ID by name.
            command.Parameters(1).Value = CType(ID,Integer)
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
        ''' Sets or clears Status of one row through slot 7 and returns the rows affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateStatusByID(ByVal Status As Global.System.Nullable(Of Integer), ByVal ID As Integer) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(7)
            ' An empty Status writes NULL; any Integer value is stored as given.
            If (Status.HasValue = true) Then
                command.Parameters(0).Value = CType(Status.Value,Integer)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            ' Index 1 carries the key for the WHERE clause.
            command.Parameters(1).Value = CType(ID,Integer)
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
        ''' Sets or clears TerminArtID of one row through slot 8 and returns the rows affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateTerminArtByID(ByVal TerminArtID As Global.System.Nullable(Of Integer), ByVal ID As Integer) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(8)
            ' An empty TerminArtID writes NULL into the column.
            If (TerminArtID.HasValue = true) Then
                command.Parameters(0).Value = CType(TerminArtID.Value,Integer)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            ' The key fills index 1; the SQL text binds it by name to @ID.
            command.Parameters(1).Value = CType(ID,Integer)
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
        ''' Sets or clears Zuständiger of one row through slot 9 and returns the rows affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function UpdateZusteandigerByID(ByVal Zusteandiger As String, ByVal ID As Integer) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(9)
            ' Nothing writes NULL; an empty string is stored as an empty string.
            If (Zusteandiger Is Nothing) Then
                command.Parameters(0).Value = Global.System.DBNull.Value
            Else
                command.Parameters(0).Value = CType(Zusteandiger,String)
            End If
            ' Index 1 is the key; index 0 carries the Zuständiger text.
            command.Parameters(1).Value = CType(ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                ' A failed update passes its exception on after Finally has run.
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            ' 0 means no row had this ID.
            Return returnValue
        End Function
    End Class
    
End Namespace
