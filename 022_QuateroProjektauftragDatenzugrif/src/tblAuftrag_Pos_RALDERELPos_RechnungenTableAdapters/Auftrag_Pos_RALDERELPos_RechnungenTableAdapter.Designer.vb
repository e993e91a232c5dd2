Namespace tblAuftrag_Pos_RALDERELPos_RechnungenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_Pos_RALDERELPos_RechnungenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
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
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Auftrag_Pos_RALDERELPos_Rechnungen"
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("RechnungNummer", "RechnungNummer")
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
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_Pos_RALDERELPos_Rechnungen] WHERE (([AuftragNr] = @Origina"& _ 
                "l_AuftragNr) AND ([RechnungNummer] = @Original_RechnungNummer) AND ([LfdZaehler]"& _ 
                " = @Original_LfdZaehler) AND ([LfdNummer] = @Original_LfdNummer) AND ([KapitelTe"& _ 
                "ilID] = @Original_KapitelTeilID) AND ([BaugruppeTeilID] = @Original_BaugruppeTei"& _ 
                "lID) AND ([BauelementTeilID] = @Original_BauelementTeilID) AND ([LeistungID] = @"& _ 
                "Original_LeistungID) AND ((@IsNull_Ausführung = 1 AND [Ausführung] IS NULL) OR (["& _ 
                "Ausführung] = @Original_Ausführung)) AND ((@IsNull_Zyklus = 1 AND [Zyklus] IS NUL"& _ 
                "L) OR ([Zyklus] = @Original_Zyklus)) AND ([LohnminutenAbsolut] = @Original_Lohnmi"& _ 
                "nutenAbsolut) AND ((@IsNull_Lohnminuten = 1 AND [Lohnminuten] IS NULL) OR ([Lohn"& _ 
                "minuten] = @Original_Lohnminuten)) AND ([FaktorGrundLohnminuten] = @Original_Fakt"& _ 
                "orGrundLohnminuten) AND ([Grundlohnminuten] = @Original_Grundlohnminuten) AND (["& _ 
                "ErgebnisLohnminuten] = @Original_ErgebnisLohnminuten))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechnungNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Ausführung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Ausführung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausführung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zyklus", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zyklus", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnminutenAbsolut", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnminutenAbsolut", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Lohnminuten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FaktorGrundLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FaktorGrundLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Grundlohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Grundlohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErgebnisLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErgebnisLohnminuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Pos_RALDERELPos_Rechnungen] ([AuftragNr], [RechnungNummer]"& _ 
                ", [LfdZaehler], [LfdNummer], [KapitelTeilID], [BaugruppeTeilID], [BauelementTeilI"& _ 
                "D], [LeistungID], [Ausführung], [Zyklus], [LohnminutenAbsolut], [Lohnminuten], ["& _ 
                "FaktorGrundLohnminuten], [Grundlohnminuten], [ErgebnisLohnminuten]) VALUES (@Auf"& _ 
                "tragNr, @RechnungNummer, @LfdZaehler, @LfdNummer, @KapitelTeilID, @BaugruppeTeil"& _ 
                "ID, @BauelementTeilID, @LeistungID, @Ausführung, @Zyklus, @LohnminutenAbsolut, @"& _ 
                "Lohnminuten, @FaktorGrundLohnminuten, @Grundlohnminuten, @ErgebnisLohnminuten);"& _ 
                vbCrLf &"SELECT AuftragNr, RechnungNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugrupp"& _ 
                "eTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, L"& _ 
                "ohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM A"& _ 
                "uftrag_Pos_RALDERELPos_Rechnungen WHERE (AuftragNr = @AuftragNr) AND (LfdNummer = @Lf"& _ 
                "dNummer) AND (LfdZaehler = @LfdZaehler) AND (RechnungNummer = @RechnungNummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_Pos_RALDERELPos_Rechnungen] SET [AuftragNr] = @AuftragNr, [Rech"& _ 
                "nungNummer] = @RechnungNummer, [LfdZaehler] = @LfdZaehler, [LfdNummer] = @LfdNum"& _ 
                "mer, [KapitelTeilID] = @KapitelTeilID, [BaugruppeTeilID] = @BaugruppeTeilID, [Bau"& _ 
                "elementTeilID] = @BauelementTeilID, [LeistungID] = @LeistungID, [Ausführung] = @"& _ 
                "Ausführung, [Zyklus] = @Zyklus, [LohnminutenAbsolut] = @LohnminutenAbsolut, [Lohn"& _ 
                "minuten] = @Lohnminuten, [FaktorGrundLohnminuten] = @FaktorGrundLohnminuten, [Gr"& _ 
                "undlohnminuten] = @Grundlohnminuten, [ErgebnisLohnminuten] = @ErgebnisLohnminuten"& _ 
                " WHERE (([AuftragNr] = @Original_AuftragNr) AND ([RechnungNummer] = @Original_Re"& _ 
                "chnungNummer) AND ([LfdZaehler] = @Original_LfdZaehler) AND ([LfdNummer] = @Origi"& _ 
                "nal_LfdNummer) AND ([KapitelTeilID] = @Original_KapitelTeilID) AND ([BaugruppeTei"& _ 
                "lID] = @Original_BaugruppeTeilID) AND ([BauelementTeilID] = @Original_BauelementT"& _ 
                "eilID) AND ([LeistungID] = @Original_LeistungID) AND ((@IsNull_Ausführung = 1 AND"& _ 
                " [Ausführung] IS NULL) OR ([Ausführung] = @Original_Ausführung)) AND ((@IsNull_Zy"& _ 
                "klus = 1 AND [Zyklus] IS NULL) OR ([Zyklus] = @Original_Zyklus)) AND ([Lohnminute"& _ 
                "nAbsolut] = @Original_LohnminutenAbsolut) AND ((@IsNull_Lohnminuten = 1 AND [Lohn"& _ 
                "minuten] IS NULL) OR ([Lohnminuten] = @Original_Lohnminuten)) AND ([FaktorGrundLo"& _ 
                "hnminuten] = @Original_FaktorGrundLohnminuten) AND ([Grundlohnminuten] = @Origina"& _ 
                "l_Grundlohnminuten) AND ([ErgebnisLohnminuten] = @Original_ErgebnisLohnminuten));"& _ 
                vbCrLf &"SELECT AuftragNr, RechnungNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugruppe"& _ 
                "TeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Loh"& _ 
                "nminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM Auf"& _ 
                "trag_Pos_RALDERELPos_Rechnungen WHERE (AuftragNr = @AuftragNr) AND (LfdNummer = @LfdN"& _ 
                "ummer) AND (LfdZaehler = @LfdZaehler) AND (RechnungNummer = @RechnungNummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechnungNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KapitelTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KapitelTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BaugruppeTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BaugruppeTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BauelementTeilID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauelementTeilID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeistungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeistungID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, RechnungNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugruppe"& _ 
                "TeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lo"& _ 
                "hnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM db"& _ 
                "o.Auftrag_Pos_RALDERELPos_Rechnungen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AuftragNr, RechnungNummer, LfdZaehler, LfdNummer, KapitelTeilID, Baugruppe"& _ 
                "TeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lo"& _ 
                "hnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM db"& _ 
                "o.Auftrag_Pos_RALDERELPos_Rechnungen WHERE AuftragNr=@AuftragNr AND RechnungNummer=@"& _ 
                "RechNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable = New tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_RechNr(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable, ByVal AuftragNr As String, ByVal RechNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(RechNr,String)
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
        Public Overloads Overridable Function GetDataByAuftragNr_RechNr(ByVal AuftragNr As String, ByVal RechNr As String) As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(RechNr,String)
            End If
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable = New tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Pos_RALDERELPos_Rechnungen) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Pos_RALDERELPos_Rechnungen")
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
        Public Overloads Overridable Function Delete( _
                    ByVal Original_AuftragNr As String,  _
                    ByVal Original_RechnungNummer As String,  _
                    ByVal Original_LfdZaehler As Integer,  _
                    ByVal Original_LfdNummer As Short,  _
                    ByVal Original_KapitelTeilID As Integer,  _
                    ByVal Original_BaugruppeTeilID As Integer,  _
                    ByVal Original_BauelementTeilID As Integer,  _
                    ByVal Original_LeistungID As Integer,  _
                    ByVal Original_Ausführung As String,  _
                    ByVal Original_Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal Original_LohnminutenAbsolut As Boolean,  _
                    ByVal Original_Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal Original_FaktorGrundLohnminuten As Double,  _
                    ByVal Original_Grundlohnminuten As Double,  _
                    ByVal Original_ErgebnisLohnminuten As Double) As Integer
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_RechnungNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechnungNummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RechnungNummer,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_LeistungID,Integer)
            If (Original_Ausführung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Ausführung,String)
            End If
            If (Original_Zyklus.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Zyklus.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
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
        Public Overloads Overridable Function Insert( _
                    ByVal AuftragNr As String,  _
                    ByVal RechnungNummer As String,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal LfdNummer As Short,  _
                    ByVal KapitelTeilID As Integer,  _
                    ByVal BaugruppeTeilID As Integer,  _
                    ByVal BauelementTeilID As Integer,  _
                    ByVal LeistungID As Integer,  _
                    ByVal Ausführung As String,  _
                    ByVal Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal LohnminutenAbsolut As Boolean,  _
                    ByVal Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal FaktorGrundLohnminuten As Double,  _
                    ByVal Grundlohnminuten As Double,  _
                    ByVal ErgebnisLohnminuten As Double) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechnungNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(RechnungNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdNummer,Short)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(KapitelTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(BaugruppeTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(BauelementTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(LeistungID,Integer)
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
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(LohnminutenAbsolut,Boolean)
            If (Lohnminuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Lohnminuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(FaktorGrundLohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(Grundlohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(ErgebnisLohnminuten,Double)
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
        Public Overloads Overridable Function Update( _
                    ByVal AuftragNr As String,  _
                    ByVal RechnungNummer As String,  _
                    ByVal LfdZaehler As Integer,  _
                    ByVal LfdNummer As Short,  _
                    ByVal KapitelTeilID As Integer,  _
                    ByVal BaugruppeTeilID As Integer,  _
                    ByVal BauelementTeilID As Integer,  _
                    ByVal LeistungID As Integer,  _
                    ByVal Ausführung As String,  _
                    ByVal Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal LohnminutenAbsolut As Boolean,  _
                    ByVal Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal FaktorGrundLohnminuten As Double,  _
                    ByVal Grundlohnminuten As Double,  _
                    ByVal ErgebnisLohnminuten As Double,  _
                    ByVal Original_AuftragNr As String,  _
                    ByVal Original_RechnungNummer As String,  _
                    ByVal Original_LfdZaehler As Integer,  _
                    ByVal Original_LfdNummer As Short,  _
                    ByVal Original_KapitelTeilID As Integer,  _
                    ByVal Original_BaugruppeTeilID As Integer,  _
                    ByVal Original_BauelementTeilID As Integer,  _
                    ByVal Original_LeistungID As Integer,  _
                    ByVal Original_Ausführung As String,  _
                    ByVal Original_Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal Original_LohnminutenAbsolut As Boolean,  _
                    ByVal Original_Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal Original_FaktorGrundLohnminuten As Double,  _
                    ByVal Original_Grundlohnminuten As Double,  _
                    ByVal Original_ErgebnisLohnminuten As Double) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechnungNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(RechnungNummer,String)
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
            If (Original_RechnungNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechnungNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_RechnungNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_LeistungID,Integer)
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
        Public Overloads Overridable Function Update( _
                    ByVal KapitelTeilID As Integer,  _
                    ByVal BaugruppeTeilID As Integer,  _
                    ByVal BauelementTeilID As Integer,  _
                    ByVal LeistungID As Integer,  _
                    ByVal Ausführung As String,  _
                    ByVal Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal LohnminutenAbsolut As Boolean,  _
                    ByVal Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal FaktorGrundLohnminuten As Double,  _
                    ByVal Grundlohnminuten As Double,  _
                    ByVal ErgebnisLohnminuten As Double,  _
                    ByVal Original_AuftragNr As String,  _
                    ByVal Original_RechnungNummer As String,  _
                    ByVal Original_LfdZaehler As Integer,  _
                    ByVal Original_LfdNummer As Short,  _
                    ByVal Original_KapitelTeilID As Integer,  _
                    ByVal Original_BaugruppeTeilID As Integer,  _
                    ByVal Original_BauelementTeilID As Integer,  _
                    ByVal Original_LeistungID As Integer,  _
                    ByVal Original_Ausführung As String,  _
                    ByVal Original_Zyklus As Global.System.Nullable(Of Integer),  _
                    ByVal Original_LohnminutenAbsolut As Boolean,  _
                    ByVal Original_Lohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal Original_FaktorGrundLohnminuten As Double,  _
                    ByVal Original_Grundlohnminuten As Double,  _
                    ByVal Original_ErgebnisLohnminuten As Double) As Integer
            Return Me.Update(Original_AuftragNr, Original_RechnungNummer, Original_LfdZaehler, Original_LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten, Original_AuftragNr, Original_RechnungNummer, Original_LfdZaehler, Original_LfdNummer, Original_KapitelTeilID, Original_BaugruppeTeilID, Original_BauelementTeilID, Original_LeistungID, Original_Ausführung, Original_Zyklus, Original_LohnminutenAbsolut, Original_Lohnminuten, Original_FaktorGrundLohnminuten, Original_Grundlohnminuten, Original_ErgebnisLohnminuten)
        End Function
    End Class
    
End Namespace
