Option Strict Off
Option Explicit On

Namespace tblAuftrag_GutschriftenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_GutschriftenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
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
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Auftrag_Gutschriften"
            tableMapping.ColumnMappings.Add("Gutschrift_AuftragNr", "Gutschrift_AuftragNr")
            tableMapping.ColumnMappings.Add("Datum", "Datum")
            tableMapping.ColumnMappings.Add("Erläuterung", "Erläuterung")
            tableMapping.ColumnMappings.Add("GutschriftBetrag", "GutschriftBetrag")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("Hauswährung", "Hauswährung")
            tableMapping.ColumnMappings.Add("Druckwährung", "Druckwährung")
            tableMapping.ColumnMappings.Add("GutschriftNr", "GutschriftNr")
            tableMapping.ColumnMappings.Add("GutschriftGedruckt", "GutschriftGedruckt")
            tableMapping.ColumnMappings.Add("Wechselkurs", "Wechselkurs")
            tableMapping.ColumnMappings.Add("WechselkursPJWährung", "WechselkursPJWährung")
            tableMapping.ColumnMappings.Add("RechBetragBrutto_DW", "RechBetragBrutto_DW")
            tableMapping.ColumnMappings.Add("RechBetragNetto_DW", "RechBetragNetto_DW")
            tableMapping.ColumnMappings.Add("MWSTBetrag_DW", "MWSTBetrag_DW")
            tableMapping.ColumnMappings.Add("MwSt_Satz", "MwSt_Satz")
            tableMapping.ColumnMappings.Add("MwStArt", "MwStArt")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Auftrag_Gutschriften] WHERE (([Gutschrift_AuftragNr] = @Original_Gu"& _ 
                "tschrift_AuftragNr) AND ((@IsNull_Datum = 1 AND [Datum] IS NULL) OR ([Datum] = "& _ 
                "@Original_Datum)) AND ((@IsNull_GutschriftBetrag = 1 AND [GutschriftBetrag] IS "& _ 
                "NULL) OR ([GutschriftBetrag] = @Original_GutschriftBetrag)) AND ((@IsNull_LfdNr "& _ 
                "= 1 AND [LfdNr] IS NULL) OR ([LfdNr] = @Original_LfdNr)) AND ((@IsNull_Hauswährun"& _ 
                "g = 1 AND [Hauswährung] IS NULL) OR ([Hauswährung] = @Original_Hauswährung)) AND"& _ 
                " ((@IsNull_Druckwährung = 1 AND [Druckwährung] IS NULL) OR ([Druckwährung] = @Or"& _ 
                "iginal_Druckwährung)) AND ([GutschriftNr] = @Original_GutschriftNr) AND ([Gutsch"& _ 
                "riftGedruckt] = @Original_GutschriftGedruckt) AND ((@IsNull_Wechselkurs = 1 AND "& _ 
                "[Wechselkurs] IS NULL) OR ([Wechselkurs] = @Original_Wechselkurs)) AND ((@IsNull"& _ 
                "_WechselkursPJWährung = 1 AND [WechselkursPJWährung] IS NULL) OR ([WechselkursPJ"& _ 
                "Währung] = @Original_WechselkursPJWährung)) AND ((@IsNull_RechBetragBrutto_DW = "& _ 
                "1 AND [RechBetragBrutto_DW] IS NULL) OR ([RechBetragBrutto_DW] = @Original_RechB"& _ 
                "etragBrutto_DW)) AND ((@IsNull_RechBetragNetto_DW = 1 AND [RechBetragNetto_DW] I"& _ 
                "S NULL) OR ([RechBetragNetto_DW] = @Original_RechBetragNetto_DW)) AND ((@IsNull_"& _ 
                "MWSTBetrag_DW = 1 AND [MWSTBetrag_DW] IS NULL) OR ([MWSTBetrag_DW] = @Original_M"& _ 
                "WSTBetrag_DW)) AND ([MwSt_Satz] = @Original_MwSt_Satz) AND ([MwStArt] = @Origina"& _ 
                "l_MwStArt))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gutschrift_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Datum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GutschriftBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Hauswährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Druckwährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftGedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftGedruckt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Wechselkurs", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Wechselkurs", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WechselkursPJWährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RechBetragBrutto_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RechBetragNetto_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MWSTBetrag_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwSt_Satz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwStArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_Gutschriften] ([Gutschrift_AuftragNr], [Datum], [Erläuterung"& _ 
                "], [GutschriftBetrag], [LfdNr], [Hauswährung], [Druckwährung], [GutschriftNr], ["& _ 
                "GutschriftGedruckt], [Wechselkurs], [WechselkursPJWährung], [RechBetragBrutto_DW"& _ 
                "], [RechBetragNetto_DW], [MWSTBetrag_DW], [MwSt_Satz], [MwStArt]) VALUES (@Gutsc"& _ 
                "hrift_AuftragNr, @Datum, @Erläuterung, @GutschriftBetrag, @LfdNr, @Hauswährung, "& _ 
                "@Druckwährung, @GutschriftNr, @GutschriftGedruckt, @Wechselkurs, @WechselkursPJW"& _ 
                "ährung, @RechBetragBrutto_DW, @RechBetragNetto_DW, @MWSTBetrag_DW, @MwSt_Satz, @"& _ 
                "MwStArt);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Gutschrift_AuftragNr, "& _ 
                "Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswährung, Druckwährung, Gutschri"& _ 
                "ftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJWährung, RechBetragBrutto_DW"& _ 
                ", RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwStArt FROM Auftrag_Gutschriften"& _ 
                " WHERE (GutschriftNr = @GutschriftNr) AND (Gutschrift_AuftragNr = @Gutschrift_Au"& _ 
                "ftragNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gutschrift_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erläuterung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erläuterung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftGedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftGedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wechselkurs", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt_Satz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Auftrag_Gutschriften] SET [Gutschrift_AuftragNr] = @Gutschrift_AuftragNr"& _ 
                ", [Datum] = @Datum, [Erläuterung] = @Erläuterung, [GutschriftBetrag] = @Gutschri"& _ 
                "ftBetrag, [LfdNr] = @LfdNr, [Hauswährung] = @Hauswährung, [Druckwährung] = @Druc"& _ 
                "kwährung, [GutschriftNr] = @GutschriftNr, [GutschriftGedruckt] = @GutschriftGedr"& _ 
                "uckt, [Wechselkurs] = @Wechselkurs, [WechselkursPJWährung] = @WechselkursPJWähru"& _ 
                "ng, [RechBetragBrutto_DW] = @RechBetragBrutto_DW, [RechBetragNetto_DW] = @RechBe"& _ 
                "tragNetto_DW, [MWSTBetrag_DW] = @MWSTBetrag_DW, [MwSt_Satz] = @MwSt_Satz, [MwStA"& _ 
                "rt] = @MwStArt WHERE (([Gutschrift_AuftragNr] = @Original_Gutschrift_AuftragNr) "& _ 
                "AND ((@IsNull_Datum = 1 AND [Datum] IS NULL) OR ([Datum] = @Original_Datum)) AND"& _ 
                " ((@IsNull_GutschriftBetrag = 1 AND [GutschriftBetrag] IS NULL) OR ([GutschriftB"& _ 
                "etrag] = @Original_GutschriftBetrag)) AND ((@IsNull_LfdNr = 1 AND [LfdNr] IS NUL"& _ 
                "L) OR ([LfdNr] = @Original_LfdNr)) AND ((@IsNull_Hauswährung = 1 AND [Hauswährun"& _ 
                "g] IS NULL) OR ([Hauswährung] = @Original_Hauswährung)) AND ((@IsNull_Druckwähru"& _ 
                "ng = 1 AND [Druckwährung] IS NULL) OR ([Druckwährung] = @Original_Druckwährung))"& _ 
                " AND ([GutschriftNr] = @Original_GutschriftNr) AND ([GutschriftGedruckt] = @Orig"& _ 
                "inal_GutschriftGedruckt) AND ((@IsNull_Wechselkurs = 1 AND [Wechselkurs] IS NULL"& _ 
                ") OR ([Wechselkurs] = @Original_Wechselkurs)) AND ((@IsNull_WechselkursPJWährung"& _ 
                " = 1 AND [WechselkursPJWährung] IS NULL) OR ([WechselkursPJWährung] = @Original_"& _ 
                "WechselkursPJWährung)) AND ((@IsNull_RechBetragBrutto_DW = 1 AND [RechBetragBrut"& _ 
                "to_DW] IS NULL) OR ([RechBetragBrutto_DW] = @Original_RechBetragBrutto_DW)) AND "& _ 
                "((@IsNull_RechBetragNetto_DW = 1 AND [RechBetragNetto_DW] IS NULL) OR ([RechBetr"& _ 
                "agNetto_DW] = @Original_RechBetragNetto_DW)) AND ((@IsNull_MWSTBetrag_DW = 1 AND"& _ 
                " [MWSTBetrag_DW] IS NULL) OR ([MWSTBetrag_DW] = @Original_MWSTBetrag_DW)) AND (["& _ 
                "MwSt_Satz] = @Original_MwSt_Satz) AND ([MwStArt] = @Original_MwStArt));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELEC"& _ 
                "T Gutschrift_AuftragNr, Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswährung"& _ 
                ", Druckwährung, GutschriftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJWähr"& _ 
                "ung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwStArt "& _ 
                "FROM Auftrag_Gutschriften WHERE (GutschriftNr = @GutschriftNr) AND (Gutschrift_A"& _ 
                "uftragNr = @Gutschrift_AuftragNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gutschrift_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erläuterung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erläuterung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftGedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftGedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wechselkurs", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt_Satz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gutschrift_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Datum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Datum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GutschriftBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Hauswährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Druckwährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftGedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftGedruckt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Wechselkurs", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Wechselkurs", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WechselkursPJWährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RechBetragBrutto_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_RechBetragNetto_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MWSTBetrag_DW", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwSt_Satz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwStArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(3) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Gutschrift_AuftragNr, Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswäh"& _ 
                "rung, Druckwährung, GutschriftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJ"& _ 
                "Währung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwSt"& _ 
                "Art"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM   Auftrag_Gutschriften"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM Auftrag_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (Gutschrift_Auf"& _ 
                "tragNr = @AuftragNr) AND (GutschriftNr = @GutschriftNr)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT Gutschrift_AuftragNr, Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswäh"& _ 
                "rung, Druckwährung, GutschriftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJ"& _ 
                "Währung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwSt"& _ 
                "Art"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM   Auftrag_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE (Gutschrift_Auf"& _ 
                "tragNr = @AuftragNr)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY LfdNr"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschrift_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT Gutschrift_AuftragNr, Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswäh"& _ 
                "rung, Druckwährung, GutschriftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJ"& _ 
                "Währung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwSt"& _ 
                "Art"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM   Auftrag_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE (AuftragNr = @Auft"& _ 
                "ragNr) AND (GutschriftNr = @GutschriftNr)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.Variant, 1024, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable = New tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable, ByVal AuftragNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy1(ByVal AuftragNr As String) As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable = New tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillGutschrift(ByVal dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable, ByVal AuftragNr As Object, ByVal GutschriftNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,Object)
            End If
            If (GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GutschriftNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNr,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetGutschrift(ByVal AuftragNr As Object, ByVal GutschriftNr As String) As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,Object)
            End If
            If (GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GutschriftNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNr,String)
            End If
            Dim dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable = New tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Gutschriften.Auftrag_GutschriftenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Gutschriften) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Gutschriften")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_Gutschrift_AuftragNr As String, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_GutschriftBetrag As Global.System.Nullable(Of Double), ByVal Original_LfdNr As Global.System.Nullable(Of Integer), ByVal Original_Hauswährung As Global.System.Nullable(Of Short), ByVal Original_Druckwährung As Global.System.Nullable(Of Short), ByVal Original_GutschriftNr As String, ByVal Original_GutschriftGedruckt As Boolean, ByVal Original_Wechselkurs As Global.System.Nullable(Of Double), ByVal Original_WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal Original_RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal Original_RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal Original_MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal Original_MwSt_Satz As Double, ByVal Original_MwStArt As Byte) As Integer
            If (Original_Gutschrift_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Gutschrift_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Gutschrift_AuftragNr,String)
            End If
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_GutschriftBetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_GutschriftBetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_LfdNr.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_LfdNr.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Original_Hauswährung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Hauswährung.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_Druckwährung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Druckwährung.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GutschriftNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_GutschriftNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_GutschriftGedruckt,Boolean)
            If (Original_Wechselkurs.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_Wechselkurs.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_MwSt_Satz,Double)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_MwStArt,Byte)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Gutschrift_AuftragNr As String, ByVal Datum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal GutschriftBetrag As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal GutschriftNr As String, ByVal GutschriftGedruckt As Boolean, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal MwSt_Satz As Double, ByVal MwStArt As Byte) As Integer
            If (Gutschrift_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gutschrift_AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Gutschrift_AuftragNr,String)
            End If
            If (Datum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Erläuterung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Erläuterung,String)
            End If
            If (GutschriftBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(GutschriftBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (LfdNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(LfdNr.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GutschriftNr")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(GutschriftNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(GutschriftGedruckt,Boolean)
            If (Wechselkurs.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Wechselkurs.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(MwSt_Satz,Double)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(MwStArt,Byte)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Gutschrift_AuftragNr As String, ByVal Datum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal GutschriftBetrag As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal GutschriftNr As String, ByVal GutschriftGedruckt As Boolean, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal MwSt_Satz As Double, ByVal MwStArt As Byte, ByVal Original_Gutschrift_AuftragNr As String, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_GutschriftBetrag As Global.System.Nullable(Of Double), ByVal Original_LfdNr As Global.System.Nullable(Of Integer), ByVal Original_Hauswährung As Global.System.Nullable(Of Short), ByVal Original_Druckwährung As Global.System.Nullable(Of Short), ByVal Original_GutschriftNr As String, ByVal Original_GutschriftGedruckt As Boolean, ByVal Original_Wechselkurs As Global.System.Nullable(Of Double), ByVal Original_WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal Original_RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal Original_RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal Original_MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal Original_MwSt_Satz As Double, ByVal Original_MwStArt As Byte) As Integer
            If (Gutschrift_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Gutschrift_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Gutschrift_AuftragNr,String)
            End If
            If (Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Erläuterung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Erläuterung,String)
            End If
            If (GutschriftBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(GutschriftBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (LfdNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LfdNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GutschriftNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(GutschriftNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(GutschriftGedruckt,Boolean)
            If (Wechselkurs.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Wechselkurs.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(MwSt_Satz,Double)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(MwStArt,Byte)
            If (Original_Gutschrift_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Gutschrift_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Gutschrift_AuftragNr,String)
            End If
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_GutschriftBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_GutschriftBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_LfdNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_LfdNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_Hauswährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Hauswährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_Druckwährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Druckwährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GutschriftNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_GutschriftNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_GutschriftGedruckt,Boolean)
            If (Original_Wechselkurs.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Wechselkurs.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_MwSt_Satz,Double)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_MwStArt,Byte)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Datum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal GutschriftBetrag As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal GutschriftGedruckt As Boolean, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal MwSt_Satz As Double, ByVal MwStArt As Byte, ByVal Original_Gutschrift_AuftragNr As String, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_GutschriftBetrag As Global.System.Nullable(Of Double), ByVal Original_LfdNr As Global.System.Nullable(Of Integer), ByVal Original_Hauswährung As Global.System.Nullable(Of Short), ByVal Original_Druckwährung As Global.System.Nullable(Of Short), ByVal Original_GutschriftNr As String, ByVal Original_GutschriftGedruckt As Boolean, ByVal Original_Wechselkurs As Global.System.Nullable(Of Double), ByVal Original_WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal Original_RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal Original_RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal Original_MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal Original_MwSt_Satz As Double, ByVal Original_MwStArt As Byte) As Integer
            Return Me.Update(Original_Gutschrift_AuftragNr, Datum, Erläuterung, GutschriftBetrag, LfdNr, Hauswährung, Druckwährung, Original_GutschriftNr, GutschriftGedruckt, Wechselkurs, WechselkursPJWährung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, MwSt_Satz, MwStArt, Original_Gutschrift_AuftragNr, Original_Datum, Original_GutschriftBetrag, Original_LfdNr, Original_Hauswährung, Original_Druckwährung, Original_GutschriftNr, Original_GutschriftGedruckt, Original_Wechselkurs, Original_WechselkursPJWährung, Original_RechBetragBrutto_DW, Original_RechBetragNetto_DW, Original_MWSTBetrag_DW, Original_MwSt_Satz, Original_MwStArt)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function DeleteByAuftragNr_GutschriftNr(ByVal AuftragNr As String, ByVal GutschriftNr As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                command.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (GutschriftNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GutschriftNr")
            Else
                command.Parameters(1).Value = CType(GutschriftNr,String)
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
        
        Public Sub New(ByVal Con As Global.System.Data.SqlClient.SqlConnection)
            MyBase.New
            Me.Connection = Con
        End Sub
    End Class
    
End Namespace
