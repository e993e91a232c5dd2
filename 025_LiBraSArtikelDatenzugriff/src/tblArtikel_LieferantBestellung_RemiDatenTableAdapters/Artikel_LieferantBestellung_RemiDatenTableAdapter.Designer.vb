Option Strict Off
Option Explicit On

Namespace tblArtikel_LieferantBestellung_RemiDatenTableAdapters
	
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Artikel_LieferantBestellung_RemiDatenTableAdapter
        Inherits Global.System.ComponentModel.Component
		
        Private WithEvents _adapter As System.Data.SqlClient.SqlDataAdapter
		
        Private _connection As System.Data.SqlClient.SqlConnection
		
        Private _transaction As System.Data.SqlClient.SqlTransaction
		
        Private _commandCollection() As System.Data.SqlClient.SqlCommand
		
        Private _clearBeforeFill As Boolean
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As System.Data.SqlClient.SqlConnection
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
                        CType(Me.CommandCollection(i),System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As System.Data.SqlClient.SqlTransaction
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SqlClient.SqlCommand()
            Get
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
            Me._adapter = New System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Artikel_LieferantBestellung_RemiDaten"
            tableMapping.ColumnMappings.Add("VorgangNr", "VorgangNr")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("BestellDatum", "BestellDatum")
            tableMapping.ColumnMappings.Add("LieferDatum", "LieferDatum")
            tableMapping.ColumnMappings.Add("RechnungNr", "RechnungNr")
            tableMapping.ColumnMappings.Add("LieferscheinNr", "LieferscheinNr")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            tableMapping.ColumnMappings.Add("Rabatt", "Rabatt")
            tableMapping.ColumnMappings.Add("Grund", "Grund")
            tableMapping.ColumnMappings.Add("VorgangNr_Remittiert", "VorgangNr_Remittiert")
            tableMapping.ColumnMappings.Add("LfdNr_Remittiert", "LfdNr_Remittiert")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Artikel_LieferantBestellung_RemiDaten] WHERE (([VorgangNr] = @Orig"& _ 
                "inal_VorgangNr) AND ([LfdNr] = @Original_LfdNr) AND ((@IsNull_BestellDatum = 1 A"& _ 
                "ND [BestellDatum] IS NULL) OR ([BestellDatum] = @Original_BestellDatum)) AND (("& _ 
                "@IsNull_LieferDatum = 1 AND [LieferDatum] IS NULL) OR ([LieferDatum] = @Original"& _ 
                "_LieferDatum)) AND ((@IsNull_RechnungNr = 1 AND [RechnungNr] IS NULL) OR ([Rechn"& _ 
                "ungNr] = @Original_RechnungNr)) AND ((@IsNull_LieferscheinNr = 1 AND [Lieferschei"& _ 
                "nNr] IS NULL) OR ([LieferscheinNr] = @Original_LieferscheinNr)) AND ((@IsNull_Rab"& _ 
                "att = 1 AND [Rabatt] IS NULL) OR ([Rabatt] = @Original_Rabatt)) AND ((@IsNull_Gru"& _ 
                "nd = 1 AND [Grund] IS NULL) OR ([Grund] = @Original_Grund)) AND ((@IsNull_VorgangNr"& _ 
                "_Remittiert = 1 AND [VorgangNr_Remittiert] IS NULL) OR ([VorgangNr_Remittiert] = "& _ 
                "@Original_VorgangNr_Remittiert)) AND ((@IsNull_LfdNr_Remittiert = 1 AND [LfdNr_R"& _ 
                "emittiert] IS NULL) OR ([LfdNr_Remittiert] = @Original_LfdNr_Remittiert)))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VorgangNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LfdNr", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_BestellDatum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BestellDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LieferDatum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LieferDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_RechnungNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RechnungNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LieferscheinNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LieferscheinNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Rabatt", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Rabatt", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LfdNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LfdNr_Remittiert", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Artikel_LieferantBestellung_RemiDaten] ([VorgangNr], [LfdNr], [Best"& _ 
                "ellDatum], [LieferDatum], [RechnungNr], [LieferscheinNr], [Bemerkung], [Rabatt],"& _ 
                " [Grund], [VorgangNr_Remittiert], [LfdNr_Remittiert]) VALUES (@VorgangNr, @LfdNr"& _ 
                ", @BestellDatum, @LieferDatum, @RechnungNr, @LieferscheinNr, @Bemerkung, @Rabatt"& _ 
                ", @Grund, @VorgangNr_Remittiert, @LfdNr_Remittiert);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT V"& _ 
                "organgNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, Bemerkun"& _ 
                "g, Rabatt, Grund, VorgangNr_Remittiert, LfdNr_Remittiert FROM Artikel_LieferantB"& _ 
                "estellung_RemiDaten WHERE (LfdNr = @LfdNr) AND (VorgangNr = @VorgangNr)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BestellDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LieferDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RechnungNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LieferscheinNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Bemerkung", System.Data.SqlDbType.Text, 0, System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Rabatt", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr_Remittiert", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Artikel_LieferantBestellung_RemiDaten] SET [VorgangNr] = @VorgangNr, [Lf"& _ 
                "dNr] = @LfdNr, [BestellDatum] = @BestellDatum, [LieferDatum] = @LieferDatum, [Re"& _ 
                "chnungNr] = @RechnungNr, [LieferscheinNr] = @LieferscheinNr, [Bemerkung] = @Bem"& _ 
                "erkung, [Rabatt] = @Rabatt, [Grund] = @Grund, [VorgangNr_Remittiert] = @VorgangN"& _ 
                "r_Remittiert, [LfdNr_Remittiert] = @LfdNr_Remittiert WHERE (([VorgangNr] = @Orig"& _ 
                "inal_VorgangNr) AND ([LfdNr] = @Original_LfdNr) AND ((@IsNull_BestellDatum = 1 A"& _ 
                "ND [BestellDatum] IS NULL) OR ([BestellDatum] = @Original_BestellDatum)) AND (("& _ 
                "@IsNull_LieferDatum = 1 AND [LieferDatum] IS NULL) OR ([LieferDatum] = @Original"& _ 
                "_LieferDatum)) AND ((@IsNull_RechnungNr = 1 AND [RechnungNr] IS NULL) OR ([Rechn"& _ 
                "ungNr] = @Original_RechnungNr)) AND ((@IsNull_LieferscheinNr = 1 AND [Lieferschei"& _ 
                "nNr] IS NULL) OR ([LieferscheinNr] = @Original_LieferscheinNr)) AND ((@IsNull_Rab"& _ 
                "att = 1 AND [Rabatt] IS NULL) OR ([Rabatt] = @Original_Rabatt)) AND ((@IsNull_Gru"& _ 
                "nd = 1 AND [Grund] IS NULL) OR ([Grund] = @Original_Grund)) AND ((@IsNull_VorgangNr"& _ 
                "_Remittiert = 1 AND [VorgangNr_Remittiert] IS NULL) OR ([VorgangNr_Remittiert] = "& _ 
                "@Original_VorgangNr_Remittiert)) AND ((@IsNull_LfdNr_Remittiert = 1 AND [LfdNr_R"& _ 
                "emittiert] IS NULL) OR ([LfdNr_Remittiert] = @Original_LfdNr_Remittiert)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SE"& _ 
                "LECT VorgangNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, Be"& _ 
                "merkung, Rabatt, Grund, VorgangNr_Remittiert, LfdNr_Remittiert FROM Artikel_Lief"& _ 
                "erantBestellung_RemiDaten WHERE (LfdNr = @LfdNr) AND (VorgangNr = @VorgangNr)"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BestellDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LieferDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RechnungNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LieferscheinNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Bemerkung", System.Data.SqlDbType.Text, 0, System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Rabatt", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr_Remittiert", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VorgangNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LfdNr", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_BestellDatum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BestellDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "BestellDatum", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LieferDatum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LieferDatum", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferDatum", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_RechnungNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RechnungNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LieferscheinNr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LieferscheinNr", System.Data.SqlDbType.VarChar, 0, System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Rabatt", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Rabatt", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, 0, 0, "Rabatt", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Grund", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "Grund", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VorgangNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsNull_LfdNr_Remittiert", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LfdNr_Remittiert", System.Data.SqlDbType.SmallInt, 0, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LiBraSVVAConnectionString
        End Sub
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New System.Data.SqlClient.SqlCommand(4) {}
            Me._commandCollection(0) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT VorgangNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, "& _ 
                "Bemerkung, Rabatt, Grund, VorgangNr_Remittiert, LfdNr_Remittiert"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM "& _ 
                "  Artikel_LieferantBestellung_RemiDaten"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
            Me._commandCollection(1) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM [dbo].[Artikel_LieferantBestellung_RemiDaten]"
            Me._commandCollection(1).CommandType = System.Data.CommandType.Text
            Me._commandCollection(2) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT VorgangNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, B"& _ 
                "emerkung, Rabatt, Grund FROM dbo.Artikel_LieferantBestellung_RemiDaten WHERE Vor"& _ 
                "gangNr=@VorgangNr AND LfdNr=@LfdNr"
            Me._commandCollection(2).CommandType = System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, 0, 0, "LfdNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT TOP 1 VorgangNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, Lieferschei"& _ 
                "nNr, Bemerkung, Rabatt, Grund FROM dbo.Artikel_LieferantBestellung_RemiDaten"
            Me._commandCollection(3).CommandType = System.Data.CommandType.Text
            Me._commandCollection(4) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT VorgangNr, LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, B"& _ 
                "emerkung, Rabatt, Grund, VorgangNr_Remittiert, LfdNr_Remittiert"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM "& _ 
                "  Artikel_LieferantBestellung_RemiDaten"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE VorgangNr_Remittiert=@VorgangNr"& _ 
                "_Remittiert AND LfdNr_Remittiert=@LfdNr_Remittiert"
            Me._commandCollection(4).CommandType = System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New System.Data.SqlClient.SqlParameter("@VorgangNr_Remittiert", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "VorgangNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdNr_Remittiert", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, 0, 0, "LfdNr_Remittiert", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable = New tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable, ByVal VorgangNr As Integer, ByVal LfdNr As Short) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdNr,Short)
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
        Public Overloads Overridable Function GetDataBy1(ByVal VorgangNr As Integer, ByVal LfdNr As Short) As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdNr,Short)
            Dim dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable = New tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByTop1(ByVal dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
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
        Public Overloads Overridable Function GetDataByTop1() As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Dim dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable = New tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByVorgangNr_LfdNr_Remittiert(ByVal dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable, ByVal VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal LfdNr_Remittiert As Global.System.Nullable(Of Short)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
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
        Public Overloads Overridable Function GetDataByVorgangNr_LfdNr_Remittiert(ByVal VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal LfdNr_Remittiert As Global.System.Nullable(Of Short)) As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable = New tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblArtikel_LieferantBestellung_RemiDaten.Artikel_LieferantBestellung_RemiDatenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblArtikel_LieferantBestellung_RemiDaten) As Integer
            Return Me.Adapter.Update(dataSet, "Artikel_LieferantBestellung_RemiDaten")
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_VorgangNr As Integer, ByVal Original_LfdNr As Short, ByVal Original_BestellDatum As Global.System.Nullable(Of Date), ByVal Original_LieferDatum As Global.System.Nullable(Of Date), ByVal Original_RechnungNr As String, ByVal Original_LieferscheinNr As String, ByVal Original_Rabatt As Global.System.Nullable(Of Double), ByVal Original_Grund As Global.System.Nullable(Of Integer), ByVal Original_VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal Original_LfdNr_Remittiert As Global.System.Nullable(Of Short)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_VorgangNr,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_LfdNr,Short)
            If (Original_BestellDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_BestellDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_LieferDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_LieferDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_RechnungNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_RechnungNr,String)
            End If
            If (Original_LieferscheinNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LieferscheinNr,String)
            End If
            If (Original_Rabatt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Rabatt.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Grund.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Grund.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Original_LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal VorgangNr As Integer, ByVal LfdNr As Short, ByVal BestellDatum As Global.System.Nullable(Of Date), ByVal LieferDatum As Global.System.Nullable(Of Date), ByVal RechnungNr As String, ByVal LieferscheinNr As String, ByVal Bemerkung As String, ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Grund As Global.System.Nullable(Of Integer), ByVal VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal LfdNr_Remittiert As Global.System.Nullable(Of Short)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(VorgangNr,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LfdNr,Short)
            If (BestellDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(BestellDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(LieferDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (RechnungNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(RechnungNr,String)
            End If
            If (LieferscheinNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(LieferscheinNr,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Bemerkung,String)
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Grund.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Grund.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal VorgangNr As Integer, ByVal LfdNr As Short, ByVal BestellDatum As Global.System.Nullable(Of Date), ByVal LieferDatum As Global.System.Nullable(Of Date), ByVal RechnungNr As String, ByVal LieferscheinNr As String, ByVal Bemerkung As String, ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Grund As Global.System.Nullable(Of Integer), ByVal VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal LfdNr_Remittiert As Global.System.Nullable(Of Short), ByVal Original_VorgangNr As Integer, ByVal Original_LfdNr As Short, ByVal Original_BestellDatum As Global.System.Nullable(Of Date), ByVal Original_LieferDatum As Global.System.Nullable(Of Date), ByVal Original_RechnungNr As String, ByVal Original_LieferscheinNr As String, ByVal Original_Rabatt As Global.System.Nullable(Of Double), ByVal Original_Grund As Global.System.Nullable(Of Integer), ByVal Original_VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal Original_LfdNr_Remittiert As Global.System.Nullable(Of Short)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(VorgangNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LfdNr,Short)
            If (BestellDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(BestellDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LieferDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (RechnungNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(RechnungNr,String)
            End If
            If (LieferscheinNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(LieferscheinNr,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Bemerkung,String)
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Grund.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Grund.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_VorgangNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_LfdNr,Short)
            If (Original_BestellDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_BestellDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_LieferDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_RechnungNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_RechnungNr,String)
            End If
            If (Original_LieferscheinNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_LieferscheinNr,String)
            End If
            If (Original_Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_Grund.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Grund.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_VorgangNr_Remittiert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_VorgangNr_Remittiert.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_LfdNr_Remittiert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_LfdNr_Remittiert.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal BestellDatum As Global.System.Nullable(Of Date), ByVal LieferDatum As Global.System.Nullable(Of Date), ByVal RechnungNr As String, ByVal LieferscheinNr As String, ByVal Bemerkung As String, ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Grund As Global.System.Nullable(Of Integer), ByVal VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal LfdNr_Remittiert As Global.System.Nullable(Of Short), ByVal Original_VorgangNr As Integer, ByVal Original_LfdNr As Short, ByVal Original_BestellDatum As Global.System.Nullable(Of Date), ByVal Original_LieferDatum As Global.System.Nullable(Of Date), ByVal Original_RechnungNr As String, ByVal Original_LieferscheinNr As String, ByVal Original_Rabatt As Global.System.Nullable(Of Double), ByVal Original_Grund As Global.System.Nullable(Of Integer), ByVal Original_VorgangNr_Remittiert As Global.System.Nullable(Of Integer), ByVal Original_LfdNr_Remittiert As Global.System.Nullable(Of Short)) As Integer
            Return Me.Update(Original_VorgangNr, Original_LfdNr, BestellDatum, LieferDatum, RechnungNr, LieferscheinNr, Bemerkung, Rabatt, Grund, VorgangNr_Remittiert, LfdNr_Remittiert, Original_VorgangNr, Original_LfdNr, Original_BestellDatum, Original_LieferDatum, Original_RechnungNr, Original_LieferscheinNr, Original_Rabatt, Original_Grund, Original_VorgangNr_Remittiert, Original_LfdNr_Remittiert)
        End Function
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteAll() As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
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
