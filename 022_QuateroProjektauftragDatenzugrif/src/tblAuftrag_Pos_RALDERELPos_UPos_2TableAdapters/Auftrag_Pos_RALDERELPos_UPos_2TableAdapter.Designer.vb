Namespace tblAuftrag_Pos_RALDERELPos_UPos_2TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_Pos_RALDERELPos_UPos_2TableAdapter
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
            tableMapping.DataSetTable = "Auftrag_Pos_RALDERELPos_UPos_2"
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("SonstKey", "SonstKey")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("LfdZaehler", "LfdZaehler")
            tableMapping.ColumnMappings.Add("UPosLfdNummer", "UPosLfdNummer")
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
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_Pos_RALDERELPos_UPos_2] WHERE (([AuftragNr] = @Original_Au"& _ 
                "ftragNr) AND ([SonstKey] = @Original_SonstKey) AND ([Status] = @Original_Status)"& _ 
                " AND ([LfdZaehler] = @Original_LfdZaehler) AND ([UPosLfdNummer] = @Original_UPos"& _ 
                "LfdNummer) AND ([LfdNummer] = @Original_LfdNummer) AND ([KapitelTeilID] = @Origi"& _ 
                "nal_KapitelTeilID) AND ([BaugruppeTeilID] = @Original_BaugruppeTeilID) AND ([Bau"& _ 
                "elementTeilID] = @Original_BauelementTeilID) AND ([LeistungID] = @Original_Leist"& _ 
                "ungID) AND ((@IsNull_Ausführung = 1 AND [Ausführung] IS NULL) OR ([Ausführung] ="& _ 
                " @Original_Ausführung)) AND ((@IsNull_Zyklus = 1 AND [Zyklus] IS NULL) OR ([Zykl"& _ 
                "us] = @Original_Zyklus)) AND ([LohnminutenAbsolut] = @Original_LohnminutenAbsolu"& _ 
                "t) AND ((@IsNull_Lohnminuten = 1 AND [Lohnminuten] IS NULL) OR ([Lohnminuten] ="& _ 
                " @Original_Lohnminuten)) AND ([FaktorGrundLohnminuten] = @Original_FaktorGrundLo"& _ 
                "hnminuten) AND ([Grundlohnminuten] = @Original_Grundlohnminuten) AND ([ErgebnisL"& _ 
                "ohnminuten] = @Original_ErgebnisLohnminuten))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UPosLfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Pos_RALDERELPos_UPos_2] ([AuftragNr], [SonstKey], [Status]"& _ 
                ", [LfdZaehler], [UPosLfdNummer], [LfdNummer], [KapitelTeilID], [BaugruppeTeilID],"& _ 
                " [BauelementTeilID], [LeistungID], [Ausführung], [Zyklus], [LohnminutenAbsolut],"& _ 
                " [Lohnminuten], [FaktorGrundLohnminuten], [Grundlohnminuten], [ErgebnisLohnminut"& _ 
                "en]) VALUES (@AuftragNr, @SonstKey, @Status, @LfdZaehler, @UPosLfdNummer, @LfdNu"& _ 
                "mmer, @KapitelTeilID, @BaugruppeTeilID, @BauelementTeilID, @LeistungID, @Ausführu"& _ 
                "ng, @Zyklus, @LohnminutenAbsolut, @Lohnminuten, @FaktorGrundLohnminuten, @Grundl"& _ 
                "ohnminuten, @ErgebnisLohnminuten);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, SonstKey, Statu"& _ 
                "s, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelTeilID, BaugruppeTeilID, Bauelem"& _ 
                "entTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, Fakt"& _ 
                "orGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM Auftrag_Pos_VDMAP"& _ 
                "os_UPos_2 WHERE (AuftragNr = @AuftragNr) AND (LfdNummer = @LfdNummer) AND (LfdZa"& _ 
                "ehler = @LfdZaehler) AND (SonstKey = @SonstKey) AND (Status = @Status) AND (UPos"& _ 
                "LfdNummer = @UPosLfdNummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_Pos_RALDERELPos_UPos_2] SET [AuftragNr] = @AuftragNr, [SonstKey"& _ 
                "] = @SonstKey, [Status] = @Status, [LfdZaehler] = @LfdZaehler, [UPosLfdNummer] ="& _ 
                " @UPosLfdNummer, [LfdNummer] = @LfdNummer, [KapitelTeilID] = @KapitelTeilID, [Ba"& _ 
                "ugruppeTeilID] = @BaugruppeTeilID, [BauelementTeilID] = @BauelementTeilID, [Leis"& _ 
                "tungID] = @LeistungID, [Ausführung] = @Ausführung, [Zyklus] = @Zyklus, [Lohnminu"& _ 
                "tenAbsolut] = @LohnminutenAbsolut, [Lohnminuten] = @Lohnminuten, [FaktorGrundLoh"& _ 
                "nminuten] = @FaktorGrundLohnminuten, [Grundlohnminuten] = @Grundlohnminuten, [Er"& _ 
                "gebnisLohnminuten] = @ErgebnisLohnminuten WHERE (([AuftragNr] = @Original_Auftra"& _ 
                "gNr) AND ([SonstKey] = @Original_SonstKey) AND ([Status] = @Original_Status) AND"& _ 
                " ([LfdZaehler] = @Original_LfdZaehler) AND ([UPosLfdNummer] = @Original_UPosLfdN"& _ 
                "ummer) AND ([LfdNummer] = @Original_LfdNummer) AND ([KapitelTeilID] = @Original_"& _ 
                "KapitelTeilID) AND ([BaugruppeTeilID] = @Original_BaugruppeTeilID) AND ([Bauelem"& _ 
                "entTeilID] = @Original_BauelementTeilID) AND ([LeistungID] = @Original_LeistungI"& _ 
                "D) AND ((@IsNull_Ausführung = 1 AND [Ausführung] IS NULL) OR ([Ausführung] = @Or"& _ 
                "iginal_Ausführung)) AND ((@IsNull_Zyklus = 1 AND [Zyklus] IS NULL) OR ([Zyklus] "& _ 
                "= @Original_Zyklus)) AND ([LohnminutenAbsolut] = @Original_LohnminutenAbsolut) A"& _ 
                "ND ((@IsNull_Lohnminuten = 1 AND [Lohnminuten] IS NULL) OR ([Lohnminuten] = @Ori"& _ 
                "ginal_Lohnminuten)) AND ([FaktorGrundLohnminuten] = @Original_FaktorGrundLohnmin"& _ 
                "uten) AND ([Grundlohnminuten] = @Original_Grundlohnminuten) AND ([ErgebnisLohnmi"& _ 
                "nuten] = @Original_ErgebnisLohnminuten));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, SonstKey, Stat"& _ 
                "us, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelTeilID, BaugruppeTeilID, Bauele"& _ 
                "mentTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, Fak"& _ 
                "torGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten FROM Auftrag_Pos_RALDEREL"& _ 
                "Pos_UPos_2 WHERE (AuftragNr = @AuftragNr) AND (LfdNummer = @LfdNummer) AND (LfdZ"& _ 
                "aehler = @LfdZaehler) AND (SonstKey = @SonstKey) AND (Status = @Status) AND (UPo"& _ 
                "sLfdNummer = @UPosLfdNummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UPosLfdNummer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UPosLfdNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, SonstKey, Status, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelT"& _ 
                "eilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, Lohnmin"& _ 
                "utenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohn"& _ 
                "minuten FROM dbo.Auftrag_Pos_RALDERELPos_UPos_2"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AuftragNr, SonstKey, Status, LfdZaehler, UPosLfdNummer, LfdNummer, KapitelT"& _ 
                "eilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, Lohnmin"& _ 
                "utenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohn"& _ 
                "minuten FROM dbo.Auftrag_Pos_RALDERELPos_UPos_2"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE AuftragNr=@Auftra"& _ 
                "gNr AND Status=@AuftragStatus AND SonstKey=@SonstKey "
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable = New tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_Status_SonstKey(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(SonstKey,String)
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
        Public Overloads Overridable Function GetDataByAuftragNr_Status_SonstKey(ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String) As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(AuftragStatus,Short)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(SonstKey,String)
            End If
            Dim dataTable As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable = New tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Pos_RALDERELPos_UPos_2) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Pos_RALDERELPos_UPos_2")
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
        Public Overloads Overridable Function Delete(ByVal Original_AuftragNr As String, ByVal Original_SonstKey As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_UPosLfdNummer As Short, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Status,Short)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_UPosLfdNummer,Short)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LeistungID,Integer)
            If (Original_Ausführung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Ausführung,String)
            End If
            If (Original_Zyklus.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Zyklus.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_LohnminutenAbsolut,Boolean)
            If (Original_Lohnminuten.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Lohnminuten.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_FaktorGrundLohnminuten,Double)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Grundlohnminuten,Double)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_ErgebnisLohnminuten,Double)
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
        Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal Status As Short, ByVal LfdZaehler As Integer, ByVal UPosLfdNummer As Short, ByVal LfdNummer As Short, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(SonstKey,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Status,Short)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdZaehler,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(UPosLfdNummer,Short)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(LfdNummer,Short)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(KapitelTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(BaugruppeTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(BauelementTeilID,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(LeistungID,Integer)
            If (Ausführung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Ausführung,String)
            End If
            If (Zyklus.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Zyklus.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(LohnminutenAbsolut,Boolean)
            If (Lohnminuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Lohnminuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(FaktorGrundLohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(Grundlohnminuten,Double)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(ErgebnisLohnminuten,Double)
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
        Public Overloads Overridable Function Update(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal Status As Short, ByVal LfdZaehler As Integer, ByVal UPosLfdNummer As Short, ByVal LfdNummer As Short, ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double, ByVal Original_AuftragNr As String, ByVal Original_SonstKey As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_UPosLfdNummer As Short, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Status,Short)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(UPosLfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(LfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(KapitelTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(BaugruppeTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(BauelementTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(LeistungID,Integer)
            If (Ausführung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Ausführung,String)
            End If
            If (Zyklus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Zyklus.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(LohnminutenAbsolut,Boolean)
            If (Lohnminuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Lohnminuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(FaktorGrundLohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Grundlohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(ErgebnisLohnminuten,Double)
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_AuftragNr,String)
            End If
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_Status,Short)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_LfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_UPosLfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_LfdNummer,Short)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_KapitelTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_BaugruppeTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_BauelementTeilID,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_LeistungID,Integer)
            If (Original_Ausführung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Ausführung,String)
            End If
            If (Original_Zyklus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Zyklus.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_LohnminutenAbsolut,Boolean)
            If (Original_Lohnminuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Lohnminuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_FaktorGrundLohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Grundlohnminuten,Double)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_ErgebnisLohnminuten,Double)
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
        Public Overloads Overridable Function Update(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer, ByVal Ausführung As String, ByVal Zyklus As Global.System.Nullable(Of Integer), ByVal LohnminutenAbsolut As Boolean, ByVal Lohnminuten As Global.System.Nullable(Of Double), ByVal FaktorGrundLohnminuten As Double, ByVal Grundlohnminuten As Double, ByVal ErgebnisLohnminuten As Double, ByVal Original_AuftragNr As String, ByVal Original_SonstKey As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_UPosLfdNummer As Short, ByVal Original_LfdNummer As Short, ByVal Original_KapitelTeilID As Integer, ByVal Original_BaugruppeTeilID As Integer, ByVal Original_BauelementTeilID As Integer, ByVal Original_LeistungID As Integer, ByVal Original_Ausführung As String, ByVal Original_Zyklus As Global.System.Nullable(Of Integer), ByVal Original_LohnminutenAbsolut As Boolean, ByVal Original_Lohnminuten As Global.System.Nullable(Of Double), ByVal Original_FaktorGrundLohnminuten As Double, ByVal Original_Grundlohnminuten As Double, ByVal Original_ErgebnisLohnminuten As Double) As Integer
            Return Me.Update(Original_AuftragNr, Original_SonstKey, Original_Status, Original_LfdZaehler, Original_UPosLfdNummer, Original_LfdNummer, KapitelTeilID, BaugruppeTeilID, BauelementTeilID, LeistungID, Ausführung, Zyklus, LohnminutenAbsolut, Lohnminuten, FaktorGrundLohnminuten, Grundlohnminuten, ErgebnisLohnminuten, Original_AuftragNr, Original_SonstKey, Original_Status, Original_LfdZaehler, Original_UPosLfdNummer, Original_LfdNummer, Original_KapitelTeilID, Original_BaugruppeTeilID, Original_BauelementTeilID, Original_LeistungID, Original_Ausführung, Original_Zyklus, Original_LohnminutenAbsolut, Original_Lohnminuten, Original_FaktorGrundLohnminuten, Original_Grundlohnminuten, Original_ErgebnisLohnminuten)
        End Function
    End Class
    
End Namespace
