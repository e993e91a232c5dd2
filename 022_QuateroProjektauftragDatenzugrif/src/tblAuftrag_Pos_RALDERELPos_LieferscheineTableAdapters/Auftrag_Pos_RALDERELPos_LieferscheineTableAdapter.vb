' Reads and writes rows of the Auftrag_Pos_RALDERELPos_Lieferscheine database table through the
' typed DataTable of the same name, using one SqlDataAdapter, one SqlConnection and two SELECT
' commands, each built on first access. Fill and GetData methods first point the adapter's
' SelectCommand at one of the stored SELECT commands, then load rows. The table, dataset and row
' Update overloads let the adapter run its INSERT, UPDATE or DELETE command per changed row.
' Insert, Delete and the value-based Update overloads instead fill those same commands' parameters
' by position and run them directly.
Namespace tblAuftrag_Pos_RALDERELPos_LieferscheineTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_Pos_RALDERELPos_LieferscheineTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on the first read of Adapter by InitAdapter. It holds the INSERT, UPDATE and
        ''' DELETE commands and the table mapping, while its SelectCommand is swapped to a
        ''' CommandCollection entry by each Fill or GetData call.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Shared by every command this class builds. It stays Nothing until Connection is read or
        ''' set; InitConnection then creates it without opening it.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Only stored here. The Transaction setter copies it into each command, and nothing in
        ''' this class begins, commits or rolls it back.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Two SELECT commands: index 0 returns every row, index 1 filters by AuftragNr and
        ''' LieferscheinNummer. Built on the first read of CommandCollection.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill and FillByAuftragNr_LieferscheinNr empty the passed table before
        ''' loading, so it holds only the latest query's rows. When False, fetched rows are loaded
        ''' into whatever the table already contains.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Starts with no adapter, connection or commands; each is built the first time its
        ''' property is read, so constructing an instance touches no database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' True by default, so calling Fill twice on the same table replaces its rows instead
            ' of piling up a second copy.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' Lazy accessor used by every data method. The first read runs InitAdapter, which reads
        ''' Connection, so a connection object exists once the adapter does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' The getter creates the connection on first use from the DBConnect setting. The setter
        ''' redirects the adapter's three change commands and both SELECT commands to the given
        ''' connection, so every operation of this instance runs on it.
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
                ' Stored before Adapter and CommandCollection are read. If either is still
                ' unbuilt, its Init method reads Connection and so already receives the new value;
                ' the assignments below then set the same value again.
                Me._connection = value
                ' The adapter's SelectCommand is not set here: in this class it is only ever
                ' assigned a CommandCollection entry, and the loop below covers both entries.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Walks both SELECT commands; the Nothing check skips a slot that holds no
                ' command.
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
        ''' Setting a transaction enlists every command in it, so the read, change, Insert and
        ''' Delete methods run inside the caller's transaction. SqlCommand rejects execution if the
        ''' transaction belongs to a connection other than the command's, so set Connection to the
        ''' transaction's connection first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                ' Reading CommandCollection here builds the SELECT commands if needed, so they
                ' carry the transaction even before any Fill has run.
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds the adapter if it does not exist yet, so the DELETE,
                ' INSERT and UPDATE commands also receive the transaction.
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
        
        ''' <summary>
        ''' Built lazily by InitCommandCollection. Fill and GetData use index 0;
        ''' FillByAuftragNr_LieferscheinNr and GetDataByAuftragNr_LieferscheinNr use index 1.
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
        ''' Read by both Fill methods only; the GetData methods always return a fresh table and
        ''' ignore it.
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
        ''' Builds the adapter once: a table mapping for the result set, then the DELETE, INSERT and
        ''' UPDATE commands with their parameters. Each parameter list's order is fixed, because
        ''' Delete, Insert and the long Update overload set values by index. Each parameter also
        ''' names a source column and row version, so Adapter.Update can fill it from a DataRow
        ''' without those methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the name the adapter gives the first result set of a query. Mapping it to
            ' Auftrag_Pos_RALDERELPos_Lieferscheine lets Fill and Update address the typed table.
            ' Every column maps to the same name, so renaming a column in the DataTable also needs
            ' its entry changed here.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Auftrag_Pos_RALDERELPos_Lieferscheine"
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("LieferscheinNummer", "LieferscheinNummer")
            tableMapping.ColumnMappings.Add("LfdZaehler", "LfdZaehler")
            tableMapping.ColumnMappings.Add("LfdNummer", "LfdNummer")
            tableMapping.ColumnMappings.Add("KapitelTeilID", "KapitelTeilID")
            tableMapping.ColumnMappings.Add("BaugruppeTeilID", "BaugruppeTeilID")
            tableMapping.ColumnMappings.Add("BauelementTeilID", "BauelementTeilID")
            tableMapping.ColumnMappings.Add("LeistungID", "LeistungID")
            tableMapping.ColumnMappings.Add("Ausführung", "Ausführung")
            tableMapping.ColumnMappings.Add("Zyklus", "Zyklus")
            tableMapping.ColumnMappings.Add("LohnminutenAbsolut", "LohnminutenAbsolut")
            tableMapping.ColumnMappings.Add("Lohnminuten", "Lohnminuten")
            tableMapping.ColumnMappings.Add("FaktorGrundLohnminuten", "FaktorGrundLohnminuten")
            tableMapping.ColumnMappings.Add("Grundlohnminuten", "Grundlohnminuten")
            tableMapping.ColumnMappings.Add("ErgebnisLohnminuten", "ErgebnisLohnminuten")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Optimistic concurrency: the WHERE clause requires every column to still hold the
            ' value the row had when it was read. If another user changed or removed the row,
            ' nothing matches and zero rows are affected. During Adapter.Update that zero count
            ' raises a DBConcurrencyException for the row.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_Pos_RALDERELPos_Lieferscheine] WHERE (([AuftragNr] = @Orig"& _ 
                "inal_AuftragNr) AND ([LieferscheinNummer] = @Original_LieferscheinNummer) AND (["& _ 
                "LfdZaehler] = @Original_LfdZaehler) AND ([LfdNummer] = @Original_LfdNummer) AND ("& _ 
                "[KapitelTeilID] = @Original_KapitelTeilID) AND ([BaugruppeTeilID] = @Original_Ba"& _ 
                "ugruppeTeilID) AND ([BauelementTeilID] = @Original_BauelementTeilID) AND ([Leist"& _ 
                "ungID] = @Original_LeistungID) AND ((@IsNull_Ausführung = 1 AND [Ausführung] IS "& _ 
                "NULL) OR ([Ausführung] = @Original_Ausführung)) AND ((@IsNull_Zyklus = 1 AND [Zyk"& _ 
                "lus] IS NULL) OR ([Zyklus] = @Original_Zyklus)) AND ([LohnminutenAbsolut] = @Ori"& _ 
                "ginal_LohnminutenAbsolut) AND ((@IsNull_Lohnminuten = 1 AND [Lohnminuten] IS NUL"& _ 
                "L) OR ([Lohnminuten] = @Original_Lohnminuten)) AND ([FaktorGrundLohnminuten] = @"& _ 
                "Original_FaktorGrundLohnminuten) AND ([Grundlohnminuten] = @Original_Grundlohnmi"& _ 
                "nuten) AND ([ErgebnisLohnminuten] = @Original_ErgebnisLohnminuten))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Size 0 on these VarChar parameters lets the length follow the value. Parameters 0 to
            ' 7 are the eight columns compared directly without a null branch: the two strings and
            ' six integer columns.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' LfdNummer is SmallInt here and Short in the method signatures, so only values from
            ' -32768 to 32767 can be passed for it.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The True argument marks a null-mapping parameter: during Adapter.Update it becomes 1
            ' when the original Ausführung is DBNull and 0 otherwise. With 1 the clause reduces to
            ' Ausführung IS NULL; with 0 it reduces to Ausführung = @Original_Ausführung.
            ' Comparing with NULL is never true in SQL, so the equality alone could not find a
            ' NULL.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Ausführung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Ausführung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' LohnminutenAbsolut is a Bit column sent from a Boolean, True as 1 and False as 0.
            ' The WHERE clause gives it no IS NULL branch.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnminutenAbsolut", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnminutenAbsolut", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Lohnminuten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' FaktorGrundLohnminuten, Grundlohnminuten and ErgebnisLohnminuten are Float columns
            ' compared for exact equality with the values originally read.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FaktorGrundLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FaktorGrundLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Grundlohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Grundlohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErgebnisLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErgebnisLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The INSERT is followed by a SELECT in the same batch that reads the new row back by
            ' AuftragNr, LfdNummer, LfdZaehler and LieferscheinNummer. During Adapter.Update the
            ' returned values are copied into the DataRow, because SqlCommand's UpdatedRowSource
            ' defaults to Both.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Pos_RALDERELPos_Lieferscheine] ([AuftragNr], [Lieferschein"& _ 
                "Nummer], [LfdZaehler], [LfdNummer], [KapitelTeilID], [BaugruppeTeilID], [Bauelem"& _ 
                "entTeilID], [LeistungID], [Ausführung], [Zyklus], [LohnminutenAbsolut], [Lohnmin"& _ 
                "uten], [FaktorGrundLohnminuten], [Grundlohnminuten], [ErgebnisLohnminuten]) VALU"& _ 
                "ES (@AuftragNr, @LieferscheinNummer, @LfdZaehler, @LfdNummer, @KapitelTeilID, @B"& _ 
                "augruppeTeilID, @BauelementTeilID, @LeistungID, @Ausführung, @Zyklus, @LohnminutenAbsolut, @Lohnminuten, @FaktorGrundLohnminuten, @Grundlohnminuten, @Ergebni"& _ 
                "sLohnminuten);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, LieferscheinNummer, LfdZaehler, LfdNummer, KapitelTei"& _ 
                "lID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, Lohnminu"& _ 
                "tenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnm"& _ 
                "inuten FROM Auftrag_Pos_RALDERELPos_Lieferscheine WHERE (AuftragNr = @AuftragNr) AND "& _ 
                "(LfdNummer = @LfdNummer) AND (LfdZaehler = @LfdZaehler) AND (LieferscheinNummer ="& _ 
                " @LieferscheinNummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters use the Current row version and have no null-mapping entries.
            ' Their order, 0 to 14, follows the INSERT column list and is what Insert relies on
            ' when it assigns by index.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausführung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnminutenAbsolut", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnminutenAbsolut", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FaktorGrundLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FaktorGrundLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Grundlohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Grundlohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErgebnisLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErgebnisLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Same optimistic check as the DELETE: the SET part takes current values and the WHERE
            ' part original values. The trailing SELECT then refreshes the row by its new four key
            ' values. Example: changing only Zyklus from NULL to 3 sends @Zyklus = 3,
            ' @IsNull_Zyklus = 1 and @Original_Zyklus = DBNull, so the row is found only if its
            ' Zyklus is still NULL.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_Pos_RALDERELPos_Lieferscheine] SET [AuftragNr] = @AuftragNr, [L"& _ 
                "ieferscheinNummer] = @LieferscheinNummer, [LfdZaehler] = @LfdZaehler, [LfdNummer"& _ 
                "] = @LfdNummer, [KapitelTeilID] = @KapitelTeilID, [BaugruppeTeilID] = @Baugruppe"& _ 
                "TeilID, [BauelementTeilID] = @BauelementTeilID, [LeistungID] = @LeistungID, [Ausf"& _ 
                "ührung] = @Ausführung, [Zyklus] = @Zyklus, [LohnminutenAbsolut] = @LohnminutenAb"& _ 
                "solut, [Lohnminuten] = @Lohnminuten, [FaktorGrundLohnminuten] = @FaktorGrundLohn"& _ 
                "minuten, [Grundlohnminuten] = @Grundlohnminuten, [ErgebnisLohnminuten] = @Ergebn"& _ 
                "isLohnminuten WHERE (([AuftragNr] = @Original_AuftragNr) AND ([LieferscheinNummer"& _ 
                "] = @Original_LieferscheinNummer) AND ([LfdZaehler] = @Original_LfdZaehler) AND (["& _ 
                "LfdNummer] = @Original_LfdNummer) AND ([KapitelTeilID] = @Original_KapitelTeilID)"& _ 
                " AND ([BaugruppeTeilID] = @Original_BaugruppeTeilID) AND ([BauelementTeilID] = @O"& _ 
                "riginal_BauelementTeilID) AND ([LeistungID] = @Original_LeistungID) AND ((@IsNull"& _ 
                "_Ausführung = 1 AND [Ausführung] IS NULL) OR ([Ausführung] = @Original_Ausführung"& _ 
                ")) AND ((@IsNull_Zyklus = 1 AND [Zyklus] IS NULL) OR ([Zyklus] = @Original_Zyklus"& _ 
                ")) AND ([LohnminutenAbsolut] = @Original_LohnminutenAbsolut) AND ((@IsNull_Lohnm"& _ 
                "inuten = 1 AND [Lohnminuten] IS NULL) OR ([Lohnminuten] = @Original_Lohnminuten)"& _ 
                ") AND ([FaktorGrundLohnminuten] = @Original_FaktorGrundLohnminuten) AND ([Grundl"& _ 
                "ohnminuten] = @Original_Grundlohnminuten) AND ([ErgebnisLohnminuten] = @Original"& _ 
                "_ErgebnisLohnminuten));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, LieferscheinNummer, LfdZaehler, LfdNummer,"& _ 
                " KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus"& _ 
                ", LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, Erg"& _ 
                "ebnisLohnminuten FROM Auftrag_Pos_RALDERELPos_Lieferscheine WHERE (AuftragNr = @Auftr"& _ 
                "agNr) AND (LfdNummer = @LfdNummer) AND (LfdZaehler = @LfdZaehler) AND (Lieferschein"& _ 
                "Nummer = @LieferscheinNummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Indices 0 to 14 are the new values in the order of the SET list. Indices 15 to 32
            ' repeat the eighteen DELETE parameters, in the same order, for the WHERE clause.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausführung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnminutenAbsolut", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnminutenAbsolut", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FaktorGrundLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FaktorGrundLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Grundlohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Grundlohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErgebnisLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErgebnisLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' As in the DELETE, each of the three nullable columns gets a flag parameter directly
            ' before its value parameter. That is why the original-value slots are not one per
            ' column.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Ausführung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Ausführung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnminutenAbsolut", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnminutenAbsolut", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Lohnminuten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FaktorGrundLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FaktorGrundLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Grundlohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Grundlohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErgebnisLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErgebnisLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Creates the connection without opening it. Delete, Insert and the value-based Update
        ''' open it on demand. Adapter.Fill and Adapter.Update open and close a closed connection
        ''' themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            ' The connection string is read from the DBConnect application setting only here, so
            ' changing that setting later does not affect an instance whose connection already
            ' exists.
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        ''' <summary>
        ''' Holds the read queries that the Fill and GetData methods choose between by index. Each
        ''' command is bound to the shared connection at creation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' In Visual Basic the 1 is the upper bound, so the array has two slots, 0 and 1.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, LieferscheinNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugr"& _ 
                "uppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut"& _ 
                ", Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FRO"& _ 
                "M dbo.Auftrag_Pos_RALDERELPos_Lieferscheine"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' Filtered query: only rows whose AuftragNr and LieferscheinNummer both equal the
            ' given values. If either value has no match, an empty result comes back and no error
            ' is raised.
            Me._commandCollection(1).CommandText = "SELECT AuftragNr, LieferscheinNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugr"& _ 
                "uppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut"& _ 
                ", Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FRO"& _ 
                "M dbo.Auftrag_Pos_RALDERELPos_Lieferscheine WHERE AuftragNr=@AuftragNr A"& _ 
                "ND LieferscheinNummer=@LieferscheinNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            ' Size 10 makes SqlClient send at most 10 characters: an 11-character value is cut to
            ' its first 10 before the comparison runs. Parameter 0 is @AuftragNr and 1 is
            ' @LieferscheinNr, the order the filtered methods rely on.
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Loads every row of the table into the given DataTable. Returns the number of rows the
        ''' adapter added or refreshed, 0 when the table is empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable) As Integer
            ' The adapter has a single SelectCommand slot, so every read method sets it first;
            ' otherwise it would run whichever query the previous call left there.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill False, rows already in dataTable stay, and the fetched rows are
            ' loaded alongside them.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Like Fill, but loads into a new, empty typed table and returns it. ClearBeforeFill plays
        ''' no part, and the row count from Adapter.Fill is discarded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable = New tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Loads only the rows that match both AuftragNr and LieferscheinNr into dataTable. Nothing
        ''' for either argument raises ArgumentNullException before the table is cleared or any
        ''' query runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_LieferscheinNr(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable, ByVal AuftragNr As String, ByVal LieferscheinNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            ' The null checks come before the clear, so a rejected call leaves the caller's table
            ' untouched.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LieferscheinNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LieferscheinNr,String)
            End If
            ' Clearing happens after both parameters are set and before the query, so with
            ' ClearBeforeFill True a filter that matches nothing leaves dataTable empty.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns a new table holding the rows for one AuftragNr and LieferscheinNr pair, with the
        ''' same null checks and 10-character parameter limit as FillByAuftragNr_LieferscheinNr.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr_LieferscheinNr(ByVal AuftragNr As String, ByVal LieferscheinNr As String) As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LieferscheinNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LieferscheinNr,String)
            End If
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable = New tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends every pending change in dataTable. The adapter runs InsertCommand for Added rows,
        ''' UpdateCommand for Modified rows and DeleteCommand for Deleted rows, and returns the
        ''' number of rows changed. Each row that succeeds is accepted, so its Original values
        ''' become its current ones; a zero-row UPDATE or DELETE raises DBConcurrencyException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Same as the table overload, but picks the Auftrag_Pos_RALDERELPos_Lieferscheine table
        ''' out of the given typed dataset by that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Pos_RALDERELPos_Lieferscheine) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Pos_RALDERELPos_Lieferscheine")
        End Function
        
        ''' <summary>
        ''' Wraps the single row in a one-element array so the adapter's row-array path handles it;
        ''' an Unchanged row is skipped and yields 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Only the listed rows are sent, in array order, each through the command that matches its
        ''' RowState; Unchanged rows are skipped.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes one row by passing all fifteen original column values, the same optimistic match
        ''' Adapter.Update uses for a Deleted row. Returns the number of rows the DELETE removed, 0
        ''' if no stored row still matches every value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_AuftragNr As String, ByVal Original_LieferscheinNummer As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            ' Both string values are required; Nothing raises ArgumentNullException before the
            ' connection is touched.
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_LieferscheinNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LieferscheinNummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_LieferscheinNummer,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_LeistungID,Integer)
            ' Nullable columns take two parameters, a null flag and a value. Example:
            ' Original_Ausführung = Nothing sets @IsNull_Ausführung = 1 and @Original_Ausführung =
            ' DBNull, so only a row whose Ausführung IS NULL matches. A value such as "A" sets the
            ' flag to 0, and the row must have Ausführung = 'A'.
            If (Original_Ausführung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Ausführung,String)
            End If
            ' Zyklus is a Nullable(Of Integer), so the test is HasValue, the reverse of the
            ' Nothing test above; the 0 and 1 flags therefore sit in the opposite branches.
            If (Original_Zyklus.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Zyklus.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            ' Parameter 12 follows parameter 11 directly because LohnminutenAbsolut has no null
            ' flag; Lohnminuten then takes 13 and 14.
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_LohnminutenAbsolut,Boolean)
            If (Original_Lohnminuten.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Lohnminuten.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_FaktorGrundLohnminuten,Double)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Grundlohnminuten,Double)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_ErgebnisLohnminuten,Double)
            ' The prior state decides cleanup: a connection the caller already opened, for example
            ' for a transaction, is left open afterwards.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Tests the Open bit instead of comparing for equality, so a connection that is open
            ' and also executing or fetching is not opened a second time.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this call opened. It does so in Finally, so a statement
                ' that throws still leaves the connection closed as it was found.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Adds one row with the given values and returns the rows-affected count from
        ''' ExecuteNonQuery, 1 for one inserted row. The trailing SELECT in the command text runs as
        ''' well, but ExecuteNonQuery reads no result, so nothing is copied back here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal LieferscheinNummer As String, ByVal LfdZaehler As Integer, ByVal LfdNummer As Short, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double) As Integer
            ' AuftragNr and LieferscheinNummer may not be Nothing. The other two columns the
            ' trailing SELECT filters on, LfdZaehler and LfdNummer, are value types and always
            ' carry a value.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LieferscheinNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(LieferscheinNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdNummer,Short)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(KapitelTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(BaugruppeTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(BauelementTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(LeistungID,Integer)
            ' Ausführung, Zyklus and Lohnminuten are the only columns this method can store as
            ' NULL: Nothing or an empty Nullable is sent as DBNull.Value.
            If (Ausführung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Ausführung,String)
            End If
            If (Zyklus.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Zyklus.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            ' Parameter indices here run one column per slot, 0 to 14, because the INSERT needs no
            ' null flags.
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(LohnminutenAbsolut,Boolean)
            If (Lohnminuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Lohnminuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(FaktorGrundLohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(Grundlohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(ErgebnisLohnminuten,Double)
            ' Same open-if-closed pattern as Delete: an already open connection stays open, and a
            ' closed one is closed again in Finally.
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
        ''' Rewrites every column of one row, matching it by all its original values. Parameters 0
        ''' to 14 receive the new values and 15 to 32 the originals with their null flags, mirroring
        ''' InitAdapter's order. Returns 0 when no stored row matches the originals, which lets a
        ''' caller detect a concurrent change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal AuftragNr As String, ByVal LieferscheinNummer As String, ByVal LfdZaehler As Integer, ByVal LfdNummer As Short, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double, ByVal Original_AuftragNr As String, ByVal Original_LieferscheinNummer As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            ' New key strings are checked first. If an original key string is Nothing, the
            ' exception comes after the new values are assigned, but the command is not executed.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LieferscheinNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LieferscheinNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(KapitelTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(BaugruppeTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(BauelementTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(LeistungID,Integer)
            If (Ausführung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Ausführung,String)
            End If
            If (Zyklus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Zyklus.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            ' New nullable values need no flag: the SET part writes DBNull directly, so Nothing
            ' for Ausführung stores NULL in that column.
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(LohnminutenAbsolut,Boolean)
            If (Lohnminuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Lohnminuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(FaktorGrundLohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Grundlohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ErgebnisLohnminuten,Double)
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_LieferscheinNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_LieferscheinNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_LieferscheinNummer,String)
            End If
            ' From here on the indices are offset by 15 from the DELETE's: Original_LfdZaehler is
            ' 2 there and 17 here.
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_LeistungID,Integer)
            ' Flags 23, 25 and 28 follow the same rule as in Delete, 1 for a missing original and
            ' 0 for a present one, each paired with its value slot 24, 26 or 29.
            If (Original_Ausführung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Ausführung,String)
            End If
            If (Original_Zyklus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Zyklus.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_LohnminutenAbsolut,Boolean)
            If (Original_Lohnminuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_Lohnminuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_FaktorGrundLohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Grundlohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_ErgebnisLohnminuten,Double)
            ' Opens the connection only if it was closed and restores that state in Finally, so
            ' several calls can share a caller-opened connection or transaction.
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
        ''' Variant that keeps AuftragNr, LieferscheinNummer, LfdZaehler and LfdNummer unchanged. It
        ''' passes the original values of those four columns as their new values to the full Update
        ''' overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double, ByVal Original_AuftragNr As String, ByVal Original_LieferscheinNummer As String, ByVal Original_LfdZaehler As Integer, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            ' Example: Original_AuftragNr "100" is passed both as parameter 0 and as parameter 15.
            ' SET therefore writes back the same AuftragNr, while the WHERE clause still requires
            ' the stored row to match all original values.
            Return Me.Update(Original_AuftragNr, Original_LieferscheinNummer, Original_LfdZaehler, Original_LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten, Original_AuftragNr, Original_LieferscheinNummer, Original_LfdZaehler, Original_LfdNummer, Original_KapitelTeilID, Original_BaugruppeTeilID, Original_BauelementTeilID, Original_LeistungID, Original_Ausführung, Original_Zyklus, Original_LohnminutenAbsolut, Original_Lohnminuten, Original_FaktorGrundLohnminuten, Original_Grundlohnminuten, Original_ErgebnisLohnminuten)
        End Function
    End Class
    
End Namespace
