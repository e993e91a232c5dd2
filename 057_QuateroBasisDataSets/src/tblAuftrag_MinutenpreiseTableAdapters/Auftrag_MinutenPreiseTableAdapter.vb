' Reads, inserts, updates and deletes rows of the SQL Server table Auftrag_MinutenPreise for the
' typed table tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable. The SqlConnection, the
' SqlDataAdapter with its delete, insert and update commands, and a one-entry array holding the
' SELECT are each built on first access and then shared by every method. Fill and GetData run the
' SELECT through the adapter. The Update overloads that take tables, data sets or rows let the
' adapter choose a command per row state. Delete, Insert and the scalar Update overload set
' command parameters by position and execute the command directly. Setting Connection or
' Transaction pushes the new object into every command, so a transaction must have been started on
' the connection those commands use.
Namespace tblAuftrag_MinutenpreiseTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_MinutenPreiseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created by InitAdapter on the first read of Adapter and kept for the life of the
        ''' instance; it holds the table mapping and the delete, insert and update commands, while
        ''' its SelectCommand is only assigned inside Fill and GetData.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Nothing until Connection is first read or set; InitConnection then fills it from the
        ''' DBConnect setting, and every command built in this class points at this one object, so
        ''' they share its open or closed state.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Stays Nothing unless a caller sets Transaction; nothing in this class begins, commits or
        ''' rolls back a transaction, so that stays with the caller.
        ''' </summary>
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        ''' <summary>
        ''' Holds the read queries; InitCommandCollection gives it a single entry, index 0, the
        ''' unfiltered SELECT used by both Fill and GetData.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill empties the target table before loading; GetData always starts from a
        ''' new table and does not consult it.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        ''' <summary>
        ''' Builds nothing up front: connection, adapter and commands are created on first use, so
        ''' constructing an instance neither reads the settings nor touches the database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Default is to replace the table's contents on every Fill instead of merging new rows
            ' into existing ones.
            Me.ClearBeforeFill = true
        End Sub
        
        ''' <summary>
        ''' The first read runs InitAdapter, which itself reads Connection, so the shared connection
        ''' is created before any command that needs it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        ''' <summary>
        ''' The getter creates the connection from settings on first read; the setter moves every
        ''' command built so far onto the given connection, building the adapter and the command
        ''' array first if they don't exist yet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' A connection assigned through the setter is returned as it is, so the getter
                ' only builds one when none has been stored.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' Stored before the adapter or command array is touched, so if the lines below
                ' trigger InitAdapter or InitCommandCollection, those read this new connection
                ' back through the getter.
                Me._connection = value
                ' Only the three write commands are reassigned here; the SELECT is handled by the
                ' loop over the command array, and the adapter's SelectCommand is that same object
                ' once Fill or GetData has run.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Walks the command array, which has one entry, and points each non-null command
                ' at the new connection.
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
        ''' Attaches one transaction to every command. SqlClient refuses to run a command whose
        ''' transaction belongs to a different connection, so the transaction must come from the
        ''' connection these commands share.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' The getter returns this field without building anything; assigning Nothing
                ' removes the transaction from all commands through the same steps.
                Me._transaction = value
                Dim i As Integer = 0
                ' SqlClient requires every command on a connection with a pending transaction to
                ' carry that transaction, so the SELECT gets it too, not just the write commands.
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' Reading Adapter builds the adapter and its three write commands on demand, so
                ' each of them is present by the time it is checked.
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
        ''' Read-command accessor; InitCommandCollection runs on first access, after which the same
        ''' array is returned.
        ''' </summary>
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
        
        ''' <summary>
        ''' Public switch read only by Fill; changing it affects neither GetData nor any Update
        ''' overload.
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
        ''' Builds the adapter once: a mapping from the result set name "Table" to the typed table,
        ''' then the DELETE, INSERT and UPDATE commands with parameters bound to source columns. The
        ''' parameter order set here is read by index in Delete, Insert and the scalar Update, so
        ''' any reordering must be carried over into those methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' The adapter names the first result set "Table"; this mapping sends it into the data
            ' table Auftrag_MinutenPreise, and Update uses the same mapping in reverse to find the
            ' column values for parameters.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Auftrag_MinutenPreise"
            ' All 22 columns of the SELECT map one to one under the same name, LfdNr included,
            ' which the write commands use only as the key.
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("MonteuereAnzahl1", "MonteuereAnzahl1")
            tableMapping.ColumnMappings.Add("MonteuereAnzahl2", "MonteuereAnzahl2")
            tableMapping.ColumnMappings.Add("MonteuereAnzahl3", "MonteuereAnzahl3")
            tableMapping.ColumnMappings.Add("MonteuereAnzahl4", "MonteuereAnzahl4")
            tableMapping.ColumnMappings.Add("MonteuereAnzahl5", "MonteuereAnzahl5")
            tableMapping.ColumnMappings.Add("StundenLohn1", "StundenLohn1")
            tableMapping.ColumnMappings.Add("StundenLohn2", "StundenLohn2")
            tableMapping.ColumnMappings.Add("StundenLohn3", "StundenLohn3")
            tableMapping.ColumnMappings.Add("StundenLohn4", "StundenLohn4")
            tableMapping.ColumnMappings.Add("StundenLohn5", "StundenLohn5")
            tableMapping.ColumnMappings.Add("DurchschnittDaten", "DurchschnittDaten")
            tableMapping.ColumnMappings.Add("LohngebundeneKosten", "LohngebundeneKosten")
            tableMapping.ColumnMappings.Add("Gemeinkosten", "Gemeinkosten")
            tableMapping.ColumnMappings.Add("AuslösetageProWoche", "AuslösetageProWoche")
            tableMapping.ColumnMappings.Add("AuslösungProTag", "AuslösungProTag")
            tableMapping.ColumnMappings.Add("ArbeitsstdProWoche", "ArbeitsstdProWoche")
            tableMapping.ColumnMappings.Add("FahrStdProWoche", "FahrStdProWoche")
            tableMapping.ColumnMappings.Add("Sonderkosten", "Sonderkosten")
            tableMapping.ColumnMappings.Add("GruppenMinuten", "GruppenMinuten")
            tableMapping.ColumnMappings.Add("MontageProMinuteDaten", "MontageProMinuteDaten")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            ' This is the only mapping registered, so every Fill and Update through this adapter
            ' goes through it.
            Me._adapter.TableMappings.Add(tableMapping)
            ' The DELETE matches on LfdNr alone, so a row is removed by its number whatever its
            ' other column values are now.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Reading Connection here creates the shared connection if needed, so the write
            ' commands and the SELECT all hold the same SqlConnection instance.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Auftrag_MinutenPreise"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (LfdNr = "& _ 
                "@Original_LfdNr)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Bound to the Original version of LfdNr, so a row whose key was edited in memory is
            ' still deleted under the number it was loaded with; this is Parameters(0), the one
            ' Delete(Original_LfdNr) sets.
            Dim param As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", "")
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' The INSERT lists 21 columns and leaves out LfdNr, so any value for the key has to
            ' come from the table's own definition; there is no trailing SELECT, so nothing is
            ' read back into the inserted DataRow.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_MinutenPreise] ([MonteuereAnzahl1], [MonteuereAnzahl2], [Monte"& _ 
                "uereAnzahl3], [MonteuereAnzahl4], [MonteuereAnzahl5], [StundenLohn1], [StundenLo"& _ 
                "hn2], [StundenLohn3], [StundenLohn4], [StundenLohn5], [DurchschnittDaten], [Lohn"& _ 
                "gebundeneKosten], [Gemeinkosten], [AuslösetageProWoche], [AuslösungProTag], [Arb"& _ 
                "eitsstdProWoche], [FahrStdProWoche], [Sonderkosten], [GruppenMinuten], [MontageP"& _ 
                "roMinuteDaten], [Bemerkung]) VALUES (@MonteuereAnzahl1, @MonteuereAnzahl2, @Monte"& _ 
                "uereAnzahl3, @MonteuereAnzahl4, @MonteuereAnzahl5, @StundenLohn1, @StundenLohn2,"& _ 
                " @StundenLohn3, @StundenLohn4, @StundenLohn5, @DurchschnittDaten, @LohngebundeneK"& _ 
                "osten, @Gemeinkosten, @AuslösetageProWoche, @AuslösungProTag, @ArbeitsstdProWoch"& _ 
                "e, @FahrStdProWoche, @Sonderkosten, @GruppenMinuten, @MontageProMinuteDaten, @Bem"& _ 
                "erkung)"
            ' Plain SQL text rather than a stored procedure name.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters 0 to 20 follow the column list above in the same order and read
            ' each row's Current version; size 0 lets the sent length follow the value.
            Dim param1 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl1", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param1)
            Dim param2 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl2", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param2)
            Dim param3 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl3", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param3)
            Dim param4 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl4", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param4)
            Dim param5 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl5", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param5)
            ' StundenLohn1 to 5 and the other cost and time columns travel as SqlDbType.Float, the
            ' 8-byte floating-point type that corresponds to Double.
            Dim param6 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn1", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param6)
            Dim param7 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn2", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param7)
            Dim param8 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn3", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param8)
            Dim param9 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn4", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param9)
            Dim param10 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn5", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param10)
            Dim param11 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@DurchschnittDaten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DurchschnittDaten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param11)
            Dim param12 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneKosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param12)
            Dim param13 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param13)
            Dim param14 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@AuslösetageProWoche", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösetageProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param14)
            Dim param15 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@AuslösungProTag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProTag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param15)
            Dim param16 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@ArbeitsstdProWoche", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsstdProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param16)
            Dim param17 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@FahrStdProWoche", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FahrStdProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param17)
            Dim param18 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Sonderkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonderkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param18)
            ' GruppenMinuten is the only Bit column; a Boolean True or False is sent as 1 or 0.
            Dim param19 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@GruppenMinuten", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GruppenMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param19)
            Dim param20 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MontageProMinuteDaten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinuteDaten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param20)
            ' Bemerkung with size 0: the string is sent at whatever length it has.
            Dim param21 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.InsertCommand.Parameters.Add(param21)
            ' The UPDATE writes all 21 data columns from the row's Current values and matches only
            ' on the original LfdNr. No other column is compared, so a row someone else changed
            ' after the Fill is simply overwritten; only a missing key gives zero affected rows.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Auftrag_MinutenPreise"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET   "& _ 
                "             MonteuereAnzahl1 = @MonteuereAnzahl1, MonteuereAnzahl2 = @Monte"& _ 
                "uereAnzahl2, MonteuereAnzahl3 = @MonteuereAnzahl3, MonteuereAnzahl4 = @MonteuereA"& _ 
                "nzahl4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  MonteuereAnzahl5 = @MonteuereAnzahl5, Bemerkung = @Bemerkung, MontageProMinuteDat"& _ 
                "en = @MontageProMinuteDaten, StundenLohn1 = @StundenLohn1, StundenLohn2 = @Stunde"& _ 
                "nLohn2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  StundenLohn3 = @StundenLohn3, StundenLohn4 = @StundenLohn4, StundenLohn5 = @Stund"& _ 
                "enLohn5, DurchschnittDaten = @DurchschnittDaten, LohngebundeneKosten = @Lohngebun"& _ 
                "deneKosten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  Gemeinkosten = @Gemeinkosten, AuslösetageProWoche = @AuslösetageProWoche, Auslös"& _ 
                "ungProTag = @AuslösungProTag, ArbeitsstdProWoche = @ArbeitsstdProWoche, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  FahrStdProWoche = @FahrStdProWoche, GruppenMinuten = @GruppenMinuten, Sonde"& _ 
                "rkosten = @Sonderkosten"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (LfdNr = @Original_LfdNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Update parameters follow the SET clause, not the INSERT list: Bemerkung is index 5
            ' and MontageProMinuteDaten index 6 here. The scalar Update overload writes them by
            ' these indices, which is why its argument list follows this order.
            Dim param22 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl1", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param22)
            Dim param23 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param23)
            Dim param24 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param24)
            Dim param25 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl4", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param25)
            Dim param26 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MonteuereAnzahl5", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "MonteuereAnzahl5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param26)
            ' Size 50 means this command sends at most 50 characters of Bemerkung, whereas the
            ' insert parameter, with size 0, sends the full string.
            Dim param27 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param27)
            Dim param28 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@MontageProMinuteDaten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinuteDaten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param28)
            Dim param29 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn1", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param29)
            Dim param30 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn2", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param30)
            Dim param31 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn3", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param31)
            Dim param32 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn4", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param32)
            Dim param33 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@StundenLohn5", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohn5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param33)
            Dim param34 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@DurchschnittDaten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "DurchschnittDaten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param34)
            Dim param35 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneKosten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param35)
            Dim param36 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param36)
            Dim param37 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@AuslösetageProWoche", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösetageProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param37)
            Dim param38 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@AuslösungProTag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProTag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param38)
            Dim param39 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@ArbeitsstdProWoche", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitsstdProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param39)
            Dim param40 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@FahrStdProWoche", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "FahrStdProWoche", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param40)
            ' Bit parameter of size 1 at index 19, just before Sonderkosten, matching the end of
            ' the SET clause.
            Dim param41 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@GruppenMinuten", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "GruppenMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param41)
            Dim param42 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Sonderkosten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonderkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param42)
            ' Last parameter, index 21: the key from the row's Original version, so a row whose
            ' LfdNr was edited in memory is still matched by the number it was loaded with.
            Dim param43 As Global.System.Data.SqlClient.SqlParameter = New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", "")
            Me._adapter.UpdateCommand.Parameters.Add(param43)
        End Sub
        
        ''' <summary>
        ''' Creates the shared connection without opening it; the connection string comes from the
        ''' DBConnect entry of the project settings, so a changed setting reaches every instance
        ''' that builds its connection afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Quatero.Basis.DataSets.My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' Upper bound 0 gives an array of one element; index 0 is the only read query.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects every row and all 22 columns without WHERE or ORDER BY, so the order of rows
            ' after a Fill is whatever the server returns.
            Me._commandCollection(0).CommandText = "SELECT        LfdNr, MonteuereAnzahl1, MonteuereAnzahl2, MonteuereAnzahl3, Monte"& _ 
                "uereAnzahl4, MonteuereAnzahl5, StundenLohn1, StundenLohn2, StundenLohn3, StundenL"& _ 
                "ohn4, StundenLohn5, DurchschnittDaten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "LohngebundeneKosten, Gemeinkosten, AuslösetageProWoche, AuslösungProTag, ArbeitsstdPro"& _ 
                "Woche, FahrStdProWoche, Sonderkosten, GruppenMinuten, MontageProMinuteDaten, Bemer"& _ 
                "kung"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftrag_MinutenPreise"
            ' The SELECT has no parameters, which is why Fill and GetData take no filter
            ' arguments.
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        ''' <summary>
        ''' Loads every row of the table into the given data table and returns the count the adapter
        ''' reports for rows added or refreshed. The adapter opens a closed connection itself and
        ''' closes it again afterwards, and leaves an already open one open.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable) As Integer
            ' Assigned on every call so the adapter runs entry 0 even if SelectCommand was pointed
            ' elsewhere in between.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill False the existing rows stay. The adapter refreshes rows whose
            ' primary key matches a loaded row and appends the rest, or appends every row if the
            ' table has no primary key.
            If (Me.ClearBeforeFill = true) Then
                ' When clearing is on, a Nothing argument throws here, before any database access.
                dataTable.Clear
            End If
            ' An empty server table gives 0 and, with clearing on, leaves dataTable empty.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns a new table holding every row. It ignores ClearBeforeFill because the table
        ''' starts empty, and the caller gets no row count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable = New tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable()
            ' The count from the adapter is discarded here; only the filled table is returned.
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Sends all pending changes in the table: for each row the adapter picks DeleteCommand,
        ''' InsertCommand or UpdateCommand by RowState and skips unchanged rows. It returns the
        ''' total rows affected, accepts rows that succeed, and throws DBConcurrencyException when a
        ''' command affects no rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Minutenpreise.Auftrag_MinutenPreiseDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        ''' <summary>
        ''' Same as the table overload, applied to the data set's table named Auftrag_MinutenPreise,
        ''' the same name the mapping uses as its DataSetTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Minutenpreise) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_MinutenPreise")
        End Function
        
        ''' <summary>
        ''' Wraps one row in a one-element array so the array overload's per-row handling applies;
        ''' the row's columns must match the mapping's column names.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        ''' <summary>
        ''' Processes only the given rows, in array order; an empty array sends nothing and returns
        ''' 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        ''' <summary>
        ''' Deletes rows by LfdNr directly, without a DataTable, and returns the number of rows
        ''' whose LfdNr matched, 0 if none did.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_LfdNr As Integer) As Integer
            ' Parameters(0) is @Original_LfdNr, the only parameter InitAdapter gives the DELETE.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_LfdNr,Integer)
            ' The entry state is saved so the connection is returned to it afterwards: a caller
            ' holding it open, for example inside a transaction, finds it still open, while a
            ' closed connection is closed again.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' ConnectionState is a flag value; masking with Open tests only the Open bit.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' An exception from Open leaves before the Try, so the Finally doesn't run and
                ' there is nothing to close.
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the affected-row count; a server error passes to the
                ' caller after the Finally has run.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Compared with Closed exactly, so a connection that was in any other state at
                ' entry is not closed here.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        ''' <summary>
        ''' Inserts one row from 21 arguments that follow the INSERT parameter order 0 to 20, and
        ''' returns the affected-row count. Each Nullable without a value, and a Nothing Bemerkung,
        ''' is sent as DBNull so the column receives SQL NULL; LfdNr is not an argument.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal MonteuereAnzahl1 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl2 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl3 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl4 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl5 As Global.System.Nullable(Of Integer), ByVal StundenLohn1 As Global.System.Nullable(Of Double), ByVal StundenLohn2 As Global.System.Nullable(Of Double), ByVal StundenLohn3 As Global.System.Nullable(Of Double), ByVal StundenLohn4 As Global.System.Nullable(Of Double), ByVal StundenLohn5 As Global.System.Nullable(Of Double), ByVal DurchschnittDaten As Global.System.Nullable(Of Double), ByVal LohngebundeneKosten As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Global.System.Nullable(Of Double), ByVal AuslösetageProWoche As Global.System.Nullable(Of Double), ByVal AuslösungProTag As Global.System.Nullable(Of Double), ByVal ArbeitsstdProWoche As Global.System.Nullable(Of Double), ByVal FahrStdProWoche As Global.System.Nullable(Of Double), ByVal Sonderkosten As Global.System.Nullable(Of Double), ByVal GruppenMinuten As Global.System.Nullable(Of Boolean), ByVal MontageProMinuteDaten As Global.System.Nullable(Of Double), ByVal Bemerkung As String) As Integer
            ' Example: MonteuereAnzahl1 = 3 puts 3 into Parameters(0), while MonteuereAnzahl1 =
            ' Nothing puts DBNull there; the same pattern repeats for each Nullable argument up to
            ' index 19.
            If (MonteuereAnzahl1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(MonteuereAnzahl1.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(MonteuereAnzahl2.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(MonteuereAnzahl3.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(MonteuereAnzahl4.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(MonteuereAnzahl5.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(StundenLohn1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(StundenLohn2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(StundenLohn3.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(StundenLohn4.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(StundenLohn5.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (DurchschnittDaten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DurchschnittDaten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneKosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(LohngebundeneKosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Gemeinkosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Gemeinkosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (AuslösetageProWoche.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(AuslösetageProWoche.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (AuslösungProTag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(AuslösungProTag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (ArbeitsstdProWoche.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(ArbeitsstdProWoche.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (FahrStdProWoche.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(FahrStdProWoche.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Sonderkosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Sonderkosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            ' Index 18 is GruppenMinuten here; in the update command the same column sits at index
            ' 19.
            If (GruppenMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(GruppenMinuten.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (MontageProMinuteDaten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(MontageProMinuteDaten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            ' Bemerkung is a String, so it is tested with Is Nothing instead of HasValue.
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Bemerkung,String)
            End If
            ' Same open-if-needed, close-only-if-opened handling as Delete, on the insert
            ' command's connection, which is the shared one.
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
        ''' Overwrites the row whose LfdNr equals Original_LfdNr with the 21 given values and
        ''' returns the affected-row count, 0 if no row matches. The arguments follow the UPDATE
        ''' parameters, with Bemerkung sixth and Sonderkosten last before the key, unlike Insert, so
        ''' positional calls can't be copied between the two.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal MonteuereAnzahl1 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl2 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl3 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl4 As Global.System.Nullable(Of Integer), ByVal MonteuereAnzahl5 As Global.System.Nullable(Of Integer), ByVal Bemerkung As String, ByVal MontageProMinuteDaten As Global.System.Nullable(Of Double), ByVal StundenLohn1 As Global.System.Nullable(Of Double), ByVal StundenLohn2 As Global.System.Nullable(Of Double), ByVal StundenLohn3 As Global.System.Nullable(Of Double), ByVal StundenLohn4 As Global.System.Nullable(Of Double), ByVal StundenLohn5 As Global.System.Nullable(Of Double), ByVal DurchschnittDaten As Global.System.Nullable(Of Double), ByVal LohngebundeneKosten As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Global.System.Nullable(Of Double), ByVal AuslösetageProWoche As Global.System.Nullable(Of Double), ByVal AuslösungProTag As Global.System.Nullable(Of Double), ByVal ArbeitsstdProWoche As Global.System.Nullable(Of Double), ByVal FahrStdProWoche As Global.System.Nullable(Of Double), ByVal GruppenMinuten As Global.System.Nullable(Of Boolean), ByVal Sonderkosten As Global.System.Nullable(Of Double), ByVal Original_LfdNr As Integer) As Integer
            If (MonteuereAnzahl1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(MonteuereAnzahl1.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(MonteuereAnzahl2.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(MonteuereAnzahl3.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(MonteuereAnzahl4.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (MonteuereAnzahl5.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(MonteuereAnzahl5.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            ' Index 5 is Bemerkung in this command; because every column is written, a Nothing
            ' remark sets the column to NULL.
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Bemerkung,String)
            End If
            If (MontageProMinuteDaten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(MontageProMinuteDaten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(StundenLohn1.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(StundenLohn2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(StundenLohn3.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(StundenLohn4.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (StundenLohn5.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(StundenLohn5.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (DurchschnittDaten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DurchschnittDaten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneKosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(LohngebundeneKosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Gemeinkosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Gemeinkosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (AuslösetageProWoche.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(AuslösetageProWoche.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (AuslösungProTag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(AuslösungProTag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (ArbeitsstdProWoche.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ArbeitsstdProWoche.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (FahrStdProWoche.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(FahrStdProWoche.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            ' Index 19 is GruppenMinuten and index 20 Sonderkosten, the reverse of their order in
            ' Insert.
            If (GruppenMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(GruppenMinuten.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Sonderkosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Sonderkosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            ' Key for the WHERE clause at index 21; Original_LfdNr is a plain Integer, so the key
            ' sent is never NULL.
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_LfdNr,Integer)
            ' Connection handling matches Delete and Insert: opened only if not open, and closed
            ' in the Finally only if it was Closed at entry.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' If no row has that LfdNr, the statement still succeeds and returns 0 rather than
                ' throwing.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
