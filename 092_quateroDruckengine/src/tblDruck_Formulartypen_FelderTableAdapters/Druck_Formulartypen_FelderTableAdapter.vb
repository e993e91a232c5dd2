' Reads and writes rows of the SQL Server table dbo.Druck_Formulartypen_Felder through one
' SqlDataAdapter. It fills and returns the typed Druck_Formulartypen_FelderDataTable and runs
' single-row delete, insert and update statements. The adapter, the connection and the array of
' select commands are each built lazily on first access, and all of them share the one
' SqlConnection held in _connection. Select methods first point Adapter.SelectCommand at an entry
' of CommandCollection and then fill. Write methods set the adapter's command parameters by
' position, open the connection only if it was not open, and close it again only if they opened
' it. Delete and update match rows by every original column value, so a row changed since it was
' read is left untouched and the method returns 0.
Imports quatero.Druckengine.tblDruckTableAdapters
Imports quatero.Druckengine.tblDruck_FormulartypenTableAdapters
Imports System.Exception
Imports quatero.Druckengine.tblDruck_Formulartypen_Felder
Imports quatero.Druckengine.tblDruck_Formulartypen_FelderTableAdapters

Namespace tblDruck_Formulartypen_FelderTableAdapters

''' <summary>
''' Component wrapping the adapter for the Druck_Formulartypen_Felder table; the attributes offer it
''' to the designer toolbox and to data-source controls as a data object, and
''' ClassInterfaceType.None keeps COM from building a class interface for it.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.ComponentModel.DataObjectAttribute(True), _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
 Global.System.Runtime.InteropServices.ClassInterfaceAttribute(Global.System.Runtime.InteropServices.ClassInterfaceType.None)> _
Public Class Druck_Formulartypen_FelderTableAdapter
    Inherits Global.System.ComponentModel.Component

    ''' <summary>
    ''' Created by InitAdapter through the Adapter property; holds the delete, insert and update
    ''' commands and, while a select method runs, whichever CommandCollection entry that method
    ''' assigned as SelectCommand.
    ''' </summary>
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Shared by every command this class builds; read it through Connection so it is created from
    ''' settings while still Nothing.
    ''' </summary>
    Private _connection As Global.System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Kept only for the getter; the setter copies it into every command at the moment of
    ''' assignment.
    ''' </summary>
    Private _transaction As Global.System.Data.SqlClient.SqlTransaction

    ''' <summary>
    ''' Index 0 selects the whole table, index 1 selects by form type and data area; the Fill and
    ''' GetData methods refer to these positions, so reordering the array breaks them.
    ''' </summary>
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' When True, Fill and FillByFormNrDatenbereich empty the target table before loading; the
    ''' parameterless constructor sets True, the connection constructor leaves the Boolean default
    ''' False.
    ''' </summary>
    Private _clearBeforeFill As Boolean

    ''' <summary>
    ''' Only sets ClearBeforeFill to True; nothing else is created until a property needs it, so no
    ''' connection string is read here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Sub New()
        MyBase.New()
        Me.ClearBeforeFill = True
    End Sub

    ''' <summary>
    ''' Returns the single adapter, building it with InitAdapter on first use; every method that
    ''' talks to the database goes through this property, so the adapter and its commands exist
    ''' before any parameter is set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter()
            End If
            Return Me._adapter
        End Get
    End Property

    ''' <summary>
    ''' Gets or replaces the connection used by all commands. The getter builds one from the
    ''' DBConnect setting when none is set. The setter stores the new connection first and then
    ''' re-points the delete, insert and update commands and every entry of CommandCollection, so
    ''' later calls never mix an old and a new connection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
        Get
            If (Me._connection Is Nothing) Then
                Me.InitConnection()
            End If
            Return Me._connection
        End Get
        Set(value As Global.System.Data.SqlClient.SqlConnection)
            ' Storing first matters: reading Adapter below may run InitAdapter, which reads
            ' Connection and must then see the new value instead of creating a default connection
            ' from settings.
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
            ' Reading CommandCollection builds the select commands if needed, so they receive the
            ' connection even if no select has run yet.
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                If (Not (Me.CommandCollection(i)) Is Nothing) Then
                    Me.CommandCollection(i).Connection = value
                End If
                i = (i + 1)
            Loop
        End Set
    End Property

    ''' <summary>
    ''' Attaches a transaction to all commands: the setter writes it into both CommandCollection
    ''' entries and into the delete, insert and update commands, and assigning Nothing detaches it
    ''' again. SqlClient refuses to execute a command whose transaction belongs to a different
    ''' connection, so the transaction must come from the connection set through Connection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
        Get
            Return Me._transaction
        End Get
        Set(value As Global.System.Data.SqlClient.SqlTransaction)
            Me._transaction = value
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                ' No Nothing check is needed here because InitCommandCollection fills both slots.
                Me.CommandCollection(i).Transaction = Me._transaction
                i = (i + 1)
            Loop
            If ((Not (Me.Adapter) Is Nothing) AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                Me.Adapter.DeleteCommand.Transaction = Me._transaction
            End If
            If ((Not (Me.Adapter) Is Nothing) AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                Me.Adapter.InsertCommand.Transaction = Me._transaction
            End If
            If ((Not (Me.Adapter) Is Nothing) AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                Me.Adapter.UpdateCommand.Transaction = Me._transaction
            End If
        End Set
    End Property

    ''' <summary>
    ''' The select commands, created on first access by InitCommandCollection; protected so
    ''' subclasses can read them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
        Get
            If (Me._commandCollection Is Nothing) Then
                Me.InitCommandCollection()
            End If
            Return Me._commandCollection
        End Get
    End Property

    ''' <summary>
    ''' Read only by the two Fill methods; GetData and GetDataByFormNrDatenbereich always load into
    ''' a fresh table and ignore it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set(value As Boolean)
            Me._clearBeforeFill = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the adapter with its table mapping and the delete, insert and update commands. Each
    ''' parameter is bound to a source column and a row version, so Adapter.Update can take Current
    ''' values for new data and Original values for the WHERE clause by itself. The positional
    ''' methods further down overwrite the same parameters by index, so the order of the Add calls
    ''' here is part of their contract.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitAdapter()
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
        ' The adapter names the first result set of a query "Table"; this mapping sends it to the
        ' Druck_Formulartypen_Felder table of the data set with columns of the same names.
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Druck_Formulartypen_Felder"
        tableMapping.ColumnMappings.Add("FormTypID", "FormTypID")
        tableMapping.ColumnMappings.Add("Datenbereich", "Datenbereich")
        tableMapping.ColumnMappings.Add("FeldName", "FeldName")
        tableMapping.ColumnMappings.Add("DatenTyp", "DatenTyp")
        tableMapping.ColumnMappings.Add("DesignWert", "DesignWert")
        tableMapping.ColumnMappings.Add("FürDateinameErzeugung", "FürDateinameErzeugung")
        Me._adapter.TableMappings.Add(tableMapping)
        ' Optimistic delete: the row is removed only if every column still holds its original
        ' value. For the nullable DatenTyp and DesignWert an IsNull flag decides how a null is
        ' matched, because comparing with = NULL in SQL never yields true.
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.DeleteCommand.Connection = Me.Connection
        ' Example: original DatenTyp 5 gives @IsNull_DatenTyp 0 and @Original_DatenTyp 5, so only
        ' [DatenTyp] = 5 matches; an original null gives flag 1 and a null value, so only the IS
        ' NULL branch can match.
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Druck_Formulartypen_Felder] WHERE (([FormTypID] = @Original_FormTypID) AND ([Datenbereich] = @Original_Datenbereich) AND ([FeldName] = @Original_FeldName) AND ((@IsNull_DatenTyp = 1 AND [DatenTyp] IS NULL) OR ([DatenTyp] = @Original_DatenTyp)) AND ((@IsNull_DesignWert = 1 AND [DesignWert] IS NULL) OR ([DesignWert] = @Original_DesignWert)) AND ([FürDateinameErzeugung] = @Original_FürDateinameErzeugung))"
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormTypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormTypID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datenbereich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datenbereich", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FeldName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeldName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The True argument is SourceColumnNullMapping: during Adapter.Update this parameter
        ' receives 1 when the original DatenTyp is DBNull and 0 otherwise.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DesignWert", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Size 0 leaves the length to be inferred from the value at each execution.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DesignWert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FürDateinameErzeugung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FürDateinameErzeugung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The insert is followed by a SELECT of the new row by its three key columns, so when it
        ' runs through Adapter.Update the row in the DataTable is refreshed with what the server
        ' stored.
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.InsertCommand.Connection = Me.Connection
        ' Insert parameters take the Current row version, and the trailing SELECT reuses
        ' @FormTypID, @Datenbereich and @FeldName instead of having parameters of its own.
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Druck_Formulartypen_Felder] ([FormTypID], [Datenbereich], [FeldName], [DatenTyp], [DesignWert], [FürDateinameErzeugung]) VALUES (@FormTypID, @Datenbereich, @FeldName, @DatenTyp, @DesignWert, @FürDateinameErzeugung);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT FormTypID, Datenbereich, FeldName, DatenTyp, DesignWert, FürDateinameErzeugung FROM Druck_Formulartypen_Felder WHERE (Datenbereich = @Datenbereich) AND (FeldName = @FeldName) AND (FormTypID = @FormTypID)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormTypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormTypID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datenbereich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datenbereich", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeldName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeldName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DesignWert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FürDateinameErzeugung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FürDateinameErzeugung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The update sets all six columns, key columns included, from Current values, matches the
        ' row by Original values with the same null-flag scheme as the delete, and then re-reads
        ' the row by its new key values.
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.UpdateCommand.Connection = Me.Connection
        Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Druck_Formulartypen_Felder] SET [FormTypID] = @FormTypID, [Datenbereich] = @Datenbereich, [FeldName] = @FeldName, [DatenTyp] = @DatenTyp, [DesignWert] = @DesignWert, [FürDateinameErzeugung] = @FürDateinameErzeugung WHERE (([FormTypID] = @Original_FormTypID) AND ([Datenbereich] = @Original_Datenbereich) AND ([FeldName] = @Original_FeldName) AND ((@IsNull_DatenTyp = 1 AND [DatenTyp] IS NULL) OR ([DatenTyp] = @Original_DatenTyp)) AND ((@IsNull_DesignWert = 1 AND [DesignWert] IS NULL) OR ([DesignWert] = @Original_DesignWert)) AND ([FürDateinameErzeugung] = @Original_FürDateinameErzeugung));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT FormTypID, Datenbereich, FeldName, DatenTyp, DesignWert, FürDateinameErzeugung FROM Druck_Formulartypen_Felder WHERE (Datenbereich = @Datenbereich) AND (FeldName = @FeldName) AND (FormTypID = @FormTypID)"
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        ' Parameters 0 to 5 carry the new values in SET order; 6 to 13 carry the original values
        ' and null flags in WHERE order. The positional Update method below depends on exactly
        ' this numbering.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormTypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormTypID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datenbereich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datenbereich", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FeldName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeldName", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DesignWert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FürDateinameErzeugung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FürDateinameErzeugung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormTypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormTypID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datenbereich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datenbereich", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FeldName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FeldName", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' Same null mapping as in the delete command: 1 when the original DatenTyp was DBNull,
        ' else 0.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DatenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DatenTyp", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DesignWert", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DesignWert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DesignWert", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FürDateinameErzeugung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FürDateinameErzeugung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
    End Sub

    ''' <summary>
    ''' Creates the connection from the DBConnect application setting without opening it; opening is
    ''' left to the adapter or to the write methods.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlClient.SqlConnection()
        ' The setting is read once here; a later change to it does not affect a connection that
        ' already exists.
        Me._connection.ConnectionString = My.MySettings.Default.DBConnect
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub InitCommandCollection()
        ' In Visual Basic the 1 is the upper bound, so the array has two elements.
        Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
        Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(0).Connection = Me.Connection
        Me._commandCollection(0).CommandText = "SELECT FormTypID, Datenbereich, FeldName, DatenTyp, DesignWert, FürDateinameErzeugung FROM dbo.Druck_Formulartypen_Felder"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(1).Connection = Me.Connection
        Me._commandCollection(1).CommandText = "SELECT FormTypID, Datenbereich, FeldName, DatenTyp, DesignWert, FürDateinameErzeugung FROM dbo.Druck_Formulartypen_Felder WHERE FormTypID=@FormNummer AND Datenbereich=@Datenbereich"
        Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        ' The parameter name need not match the column: the methods fill @FormNummer by position,
        ' and its source column matters only when values are bound from a row.
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormNummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "FormTypID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datenbereich", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Datenbereich", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
    End Sub

    ''' <summary>
    ''' Loads every row of the table into the given table and returns the count that
    ''' SqlDataAdapter.Fill reports. The adapter opens the connection itself when it is closed and
    ''' closes it again afterwards. With ClearBeforeFill False the rows are added to what the table
    ''' already holds.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
    Public Overloads Overridable Function Fill(ByVal dataTable As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable) As Integer
        ' Switching SelectCommand on the shared adapter means the last select method called
        ' decides what a later Adapter.Fill would run.
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        If (Me.ClearBeforeFill = True) Then
            dataTable.Clear()
        End If
        ' Fill returns the number of rows added to or refreshed in the table; an empty result
        ' gives 0 and, with ClearBeforeFill True, leaves the table empty.
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function

    ''' <summary>
    ''' Same query as Fill, but into a new table that is returned; an empty source table gives an
    ''' empty table, not Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
    Public Overloads Overridable Function GetData() As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        Dim dataTable As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable = New tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function

    ''' <summary>
    ''' Loads only the rows whose FormTypID equals FormNummer and whose Datenbereich equals the
    ''' given byte. Example: FormNummer 12 and Datenbereich 2 run the query with WHERE FormTypID=12
    ''' AND Datenbereich=2 and return how many rows it loaded.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, False)> _
    Public Overloads Overridable Function FillByFormNrDatenbereich(ByVal dataTable As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable, ByVal FormNummer As Integer, ByVal Datenbereich As Byte) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(1)
        ' Parameter positions follow the Add order in InitCommandCollection: 0 is @FormNummer, 1
        ' is @Datenbereich.
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(FormNummer, Integer)
        Me.Adapter.SelectCommand.Parameters(1).Value = CType(Datenbereich, Byte)
        If (Me.ClearBeforeFill = True) Then
            dataTable.Clear()
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function

    ''' <summary>
    ''' Filtered variant that returns a new table; the parameters are set as in
    ''' FillByFormNrDatenbereich, and ClearBeforeFill plays no part.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], False)> _
    Public Overloads Overridable Function GetDataByFormNrDatenbereich(ByVal FormNummer As Integer, ByVal Datenbereich As Byte) As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(1)
        Me.Adapter.SelectCommand.Parameters(0).Value = CType(FormNummer, Integer)
        Me.Adapter.SelectCommand.Parameters(1).Value = CType(Datenbereich, Byte)
        Dim dataTable As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable = New tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function

    ''' <summary>
    ''' Saves all pending changes of the table: for each Added, Modified or Deleted row the adapter
    ''' runs the insert, update or delete command with values taken from that row. Under the
    ''' adapter's default settings a command that affects no row raises DBConcurrencyException. The
    ''' result counts the rows saved.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Overloads Overridable Function Update(ByVal dataTable As tblDruck_Formulartypen_Felder.Druck_Formulartypen_FelderDataTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function

    ''' <summary>
    ''' Saves the changes of the table inside the given data set that goes by the name
    ''' Druck_Formulartypen_Felder.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Overloads Overridable Function Update(ByVal dataSet As tblDruck_Formulartypen_Felder) As Integer
        Return Me.Adapter.Update(dataSet, "Druck_Formulartypen_Felder")
    End Function

    ''' <summary>
    ''' Wraps the single row in an array for the array overload of the adapter; only that row is
    ''' saved, whatever else its table holds.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function

    ''' <summary>
    ''' Saves just the given rows; other changed rows in the same table stay pending.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function

    ''' <summary>
    ''' Deletes one row by its six original values without touching any DataTable. Returns the
    ''' affected-row count: 1 when the row still had exactly those values, 0 when any value differed
    ''' or the row was gone. FeldName must not be Nothing; DatenTyp and DesignWert accept null and
    ''' are then matched with IS NULL.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, True)> _
    Public Overloads Overridable Function Delete(ByVal Original_FormTypID As Integer, ByVal Original_Datenbereich As Byte, ByVal Original_FeldName As String, ByVal Original_DatenTyp As Global.System.Nullable(Of Integer), ByVal Original_DesignWert As String, ByVal Original_FürDateinameErzeugung As Boolean) As Integer
        ' Parameter indexes follow the Add order of the delete command in InitAdapter.
        Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_FormTypID, Integer)
        Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Datenbereich, Byte)
        ' Checked before the connection is touched, so a Nothing name fails without a database
        ' round trip.
        If (Original_FeldName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_FeldName")
        Else
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_FeldName, String)
        End If
        ' Flag 0 with the value makes the WHERE clause compare by equality; flag 1 with DBNull
        ' makes it match only a null column.
        If (Original_DatenTyp.HasValue = True) Then
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0, Object)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_DatenTyp.Value, Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1, Object)
            Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        ' A Nothing string is sent as flag 1 with DBNull, any other string as flag 0 with its
        ' text.
        If (Original_DesignWert Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1, Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0, Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_DesignWert, String)
        End If
        Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_FürDateinameErzeugung, Boolean)
        ' The state is saved so the Finally block can restore it: a connection the caller already
        ' opened, for example for a transaction, stays open afterwards.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
        ' Tests the Open bit of the state flags; if it is not set, the connection is opened here.
        If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.DeleteCommand.Connection.Open()
        End If
        Try
            ' ExecuteNonQuery returns the number of rows the DELETE removed.
            Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery()
            Return returnValue
        Finally
            ' Closing only when it was Closed before keeps the method from closing a connection
            ' the caller manages; the close also runs when the command throws.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.DeleteCommand.Connection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row from the given values and returns the number of inserted rows. FeldName must
    ''' not be Nothing; a DatenTyp without a value and a DesignWert of Nothing are stored as SQL
    ''' NULL. Constraint violations on the server surface as SqlException from ExecuteNonQuery.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
    Public Overloads Overridable Function Insert(ByVal FormTypID As Integer, ByVal Datenbereich As Byte, ByVal FeldName As String, ByVal DatenTyp As Global.System.Nullable(Of Integer), ByVal DesignWert As String, ByVal FürDateinameErzeugung As Boolean) As Integer
        ' Parameters 0 to 5 follow the column order of the INSERT.
        Me.Adapter.InsertCommand.Parameters(0).Value = CType(FormTypID, Integer)
        Me.Adapter.InsertCommand.Parameters(1).Value = CType(Datenbereich, Byte)
        If (FeldName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("FeldName")
        Else
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(FeldName, String)
        End If
        ' The insert has no null flags; DBNull goes straight into the VALUES list.
        If (DatenTyp.HasValue = True) Then
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(DatenTyp.Value, Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
        End If
        If (DesignWert Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(DesignWert, String)
        End If
        Me.Adapter.InsertCommand.Parameters(5).Value = CType(FürDateinameErzeugung, Boolean)
        ' Same handling as in Delete: open only if not open, close in Finally only if it was
        ' closed before.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
        If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.InsertCommand.Connection.Open()
        End If
        Try
            ' The trailing SELECT runs too, but its rows are discarded, since ExecuteNonQuery only
            ' reports affected rows.
            Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery()
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.InsertCommand.Connection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rewrites one row, key columns included, in one statement. The new values go to parameters 0
    ''' to 5 and the original values with their null flags to 6 to 13. The row changes only if all
    ''' originals still match, so the result is 1 on success and 0 when another change came first.
    ''' FeldName and Original_FeldName must not be Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
    Public Overloads Overridable Function Update(ByVal FormTypID As Integer, ByVal Datenbereich As Byte, ByVal FeldName As String, ByVal DatenTyp As Global.System.Nullable(Of Integer), ByVal DesignWert As String, ByVal FürDateinameErzeugung As Boolean, ByVal Original_FormTypID As Integer, ByVal Original_Datenbereich As Byte, ByVal Original_FeldName As String, ByVal Original_DatenTyp As Global.System.Nullable(Of Integer), ByVal Original_DesignWert As String, ByVal Original_FürDateinameErzeugung As Boolean) As Integer
        Me.Adapter.UpdateCommand.Parameters(0).Value = CType(FormTypID, Integer)
        Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Datenbereich, Byte)
        If (FeldName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("FeldName")
        Else
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(FeldName, String)
        End If
        If (DatenTyp.HasValue = True) Then
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(DatenTyp.Value, Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
        End If
        If (DesignWert Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(DesignWert, String)
        End If
        Me.Adapter.UpdateCommand.Parameters(5).Value = CType(FürDateinameErzeugung, Boolean)
        ' From here on the original values fill the WHERE clause, with the same null-flag rule as
        ' in Delete.
        Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_FormTypID, Integer)
        Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Datenbereich, Byte)
        ' If this throws, the new-value parameters stay set on the shared command; the next call
        ' overwrites all of them before executing.
        If (Original_FeldName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_FeldName")
        Else
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_FeldName, String)
        End If
        ' Example: Original_DatenTyp without a value sets flag 1 and DBNull, so the row matches
        ' only if its DatenTyp is currently null.
        If (Original_DatenTyp.HasValue = True) Then
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0, Object)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_DatenTyp.Value, Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1, Object)
            Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
        End If
        If (Original_DesignWert Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1, Object)
            Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0, Object)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_DesignWert, String)
        End If
        Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_FürDateinameErzeugung, Boolean)
        ' Connection handling matches Delete and Insert: opened only if needed and closed only if
        ' it was closed before the call.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
        If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.UpdateCommand.Connection.Open()
        End If
        Try
            Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery()
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.UpdateCommand.Connection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Updates the non-key columns of the row found by the original key values. The original
    ''' FormTypID, Datenbereich and FeldName are passed as both new and original values, so the key
    ''' stays the same while the concurrency check on the other original values still applies.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, True)> _
    Public Overloads Overridable Function Update(ByVal DatenTyp As Global.System.Nullable(Of Integer), ByVal DesignWert As String, ByVal FürDateinameErzeugung As Boolean, ByVal Original_FormTypID As Integer, ByVal Original_Datenbereich As Byte, ByVal Original_FeldName As String, ByVal Original_DatenTyp As Global.System.Nullable(Of Integer), ByVal Original_DesignWert As String, ByVal Original_FürDateinameErzeugung As Boolean) As Integer
        ' Argument order must match the twelve-parameter overload: six new values first, then six
        ' original values.
        Return Me.Update(Original_FormTypID, Original_Datenbereich, Original_FeldName, DatenTyp, DesignWert, FürDateinameErzeugung, Original_FormTypID, Original_Datenbereich, Original_FeldName, Original_DatenTyp, Original_DesignWert, Original_FürDateinameErzeugung)
    End Function

    ''' <summary>
    ''' Builds the adapter on a connection from the caller. Going through the Connection setter
    ''' builds the adapter and both select commands at once, all on that connection. ClearBeforeFill
    ''' stays False here, so both Fill methods append unless the caller sets it.
    ''' </summary>
    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection)
        MyClass.Connection = Con
    End Sub
End Class
End Namespace
