Namespace tblAuftrag_LohngebKostenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_LohngebKostenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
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
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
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
            tableMapping.DataSetTable = "Auftrag_LohngebKosten"
            tableMapping.ColumnMappings.Add("KostenID", "KostenID")
            tableMapping.ColumnMappings.Add("Kalendertage", "Kalendertage")
            tableMapping.ColumnMappings.Add("ArbeitszeitProTag", "ArbeitszeitProTag")
            tableMapping.ColumnMappings.Add("SamstageSonntage", "SamstageSonntage")
            tableMapping.ColumnMappings.Add("Feiertage", "Feiertage")
            tableMapping.ColumnMappings.Add("UrlaubstageM", "UrlaubstageM")
            tableMapping.ColumnMappings.Add("UrlaubstageA", "UrlaubstageA")
            tableMapping.ColumnMappings.Add("KrankheitstageM", "KrankheitstageM")
            tableMapping.ColumnMappings.Add("KrankheitstageA", "KrankheitstageA")
            tableMapping.ColumnMappings.Add("SchultageM", "SchultageM")
            tableMapping.ColumnMappings.Add("SchultageA", "SchultageA")
            tableMapping.ColumnMappings.Add("FortbildungM", "FortbildungM")
            tableMapping.ColumnMappings.Add("FortbildungA", "FortbildungA")
            tableMapping.ColumnMappings.Add("TariflAusfalltageM", "TariflAusfalltageM")
            tableMapping.ColumnMappings.Add("TariflAusfalltageA", "TariflAusfalltageA")
            tableMapping.ColumnMappings.Add("UnproduktiveStundenM", "UnproduktiveStundenM")
            tableMapping.ColumnMappings.Add("UnproduktiveStundenA", "UnproduktiveStundenA")
            tableMapping.ColumnMappings.Add("UrlaubsgeldM", "UrlaubsgeldM")
            tableMapping.ColumnMappings.Add("UrlaubsgeldA", "UrlaubsgeldA")
            tableMapping.ColumnMappings.Add("VLeistungenM", "VLeistungenM")
            tableMapping.ColumnMappings.Add("VLeistungenA", "VLeistungenA")
            tableMapping.ColumnMappings.Add("SonstigeLeistungenM", "SonstigeLeistungenM")
            tableMapping.ColumnMappings.Add("SonstigeLeistungenA", "SonstigeLeistungenA")
            tableMapping.ColumnMappings.Add("StundenLohnM", "StundenLohnM")
            tableMapping.ColumnMappings.Add("StundenLohnA", "StundenLohnA")
            tableMapping.ColumnMappings.Add("Kranken", "Kranken")
            tableMapping.ColumnMappings.Add("Renten", "Renten")
            tableMapping.ColumnMappings.Add("Arbeitslosen", "Arbeitslosen")
            tableMapping.ColumnMappings.Add("Ausgleichkasse", "Ausgleichkasse")
            tableMapping.ColumnMappings.Add("Berufsgenossenschaft", "Berufsgenossenschaft")
            tableMapping.ColumnMappings.Add("Haftpflicht", "Haftpflicht")
            tableMapping.ColumnMappings.Add("Sonstige", "Sonstige")
            tableMapping.ColumnMappings.Add("LohngebundeneM", "LohngebundeneM")
            tableMapping.ColumnMappings.Add("LohngebundeneA", "LohngebundeneA")
            tableMapping.ColumnMappings.Add("UrlaubInProzent", "UrlaubInProzent")
            tableMapping.ColumnMappings.Add("WeihnachtInProzent", "WeihnachtInProzent")
            tableMapping.ColumnMappings.Add("AusgleichInProzent", "AusgleichInProzent")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Auftrag_LohngebKosten] WHERE (([KostenID] = @Original_KostenI"& _ 
                "D) AND ((@IsNull_Kalendertage = 1 AND [Kalendertage] IS NULL) OR ([Kalendertage]"& _ 
                " = @Original_Kalendertage)) AND ((@IsNull_ArbeitszeitProTag = 1 AND [ArbeitszeitP"& _ 
                "roTag] IS NULL) OR ([ArbeitszeitProTag] = @Original_ArbeitszeitProTag)) AND ((@Is"& _ 
                "Null_SamstageSonntage = 1 AND [SamstageSonntage] IS NULL) OR ([SamstageSonntage]"& _ 
                " = @Original_SamstageSonntage)) AND ((@IsNull_Feiertage = 1 AND [Feiertage] IS NU"& _ 
                "LL) OR ([Feiertage] = @Original_Feiertage)) AND ((@IsNull_UrlaubstageM = 1 AND [U"& _ 
                "rlaubstageM] IS NULL) OR ([UrlaubstageM] = @Original_UrlaubstageM)) AND ((@IsNull"& _ 
                "_UrlaubstageA = 1 AND [UrlaubstageA] IS NULL) OR ([UrlaubstageA] = @Original_Urla"& _ 
                "ubstageA)) AND ((@IsNull_KrankheitstageM = 1 AND [KrankheitstageM] IS NULL) OR (["& _ 
                "KrankheitstageM] = @Original_KrankheitstageM)) AND ((@IsNull_KrankheitstageA = 1 "& _ 
                "AND [KrankheitstageA] IS NULL) OR ([KrankheitstageA] = @Original_KrankheitstageA)"& _ 
                ") AND ((@IsNull_SchultageM = 1 AND [SchultageM] IS NULL) OR ([SchultageM] = @Orig"& _ 
                "inal_SchultageM)) AND ((@IsNull_SchultageA = 1 AND [SchultageA] IS NULL) OR ([Sch"& _ 
                "ultageA] = @Original_SchultageA)) AND ((@IsNull_FortbildungM = 1 AND [Fortbildung"& _ 
                "M] IS NULL) OR ([FortbildungM] = @Original_FortbildungM)) AND ((@IsNull_Fortbildu"& _ 
                "ngA = 1 AND [FortbildungA] IS NULL) OR ([FortbildungA] = @Original_FortbildungA))"& _ 
                " AND ((@IsNull_TariflAusfalltageM = 1 AND [TariflAusfalltageM] IS NULL) OR ([Tari"& _ 
                "flAusfalltageM] = @Original_TariflAusfalltageM)) AND ((@IsNull_TariflAusfalltageA"& _ 
                " = 1 AND [TariflAusfalltageA] IS NULL) OR ([TariflAusfalltageA] = @Original_Tarif"& _ 
                "lAusfalltageA)) AND ((@IsNull_UnproduktiveStundenM = 1 AND [UnproduktiveStundenM]"& _ 
                " IS NULL) OR ([UnproduktiveStundenM] = @Original_UnproduktiveStundenM)) AND ((@Is"& _ 
                "Null_UnproduktiveStundenA = 1 AND [UnproduktiveStundenA] IS NULL) OR ([Unproduktiv"& _ 
                "eStundenA] = @Original_UnproduktiveStundenA)) AND ((@IsNull_UrlaubsgeldM = 1 AND "& _ 
                "[UrlaubsgeldM] IS NULL) OR ([UrlaubsgeldM] = @Original_UrlaubsgeldM)) AND ((@IsNu"& _ 
                "ll_UrlaubsgeldA = 1 AND [UrlaubsgeldA] IS NULL) OR ([UrlaubsgeldA] = @Original_Ur"& _ 
                "laubsgeldA)) AND ((@IsNull_VLeistungenM = 1 AND [VLeistungenM] IS NULL) OR ([VLei"& _ 
                "stungenM] = @Original_VLeistungenM)) AND ((@IsNull_VLeistungenA = 1 AND [VLeistun"& _ 
                "genA] IS NULL) OR ([VLeistungenA] = @Original_VLeistungenA)) AND ((@IsNull_Sonsti"& _ 
                "geLeistungenM = 1 AND [SonstigeLeistungenM] IS NULL) OR ([SonstigeLeistungenM] = "& _ 
                "@Original_SonstigeLeistungenM)) AND ((@IsNull_SonstigeLeistungenA = 1 AND [Sonsti"& _ 
                "geLeistungenA] IS NULL) OR ([SonstigeLeistungenA] = @Original_SonstigeLeistungenA"& _ 
                ")) AND ((@IsNull_StundenLohnM = 1 AND [StundenLohnM] IS NULL) OR ([StundenLohnM] "& _ 
                "= @Original_StundenLohnM)) AND ((@IsNull_StundenLohnA = 1 AND [StundenLohnA] IS N"& _ 
                "ULL) OR ([StundenLohnA] = @Original_StundenLohnA)) AND ((@IsNull_Kranken = 1 AND "& _ 
                "[Kranken] IS NULL) OR ([Kranken] = @Original_Kranken)) AND ((@IsNull_Renten = 1 A"& _ 
                "ND [Renten] IS NULL) OR ([Renten] = @Original_Renten)) AND ((@IsNull_Arbeitslosen"& _ 
                " = 1 AND [Arbeitslosen] IS NULL) OR ([Arbeitslosen] = @Original_Arbeitslosen)) AN"& _ 
                "D ((@IsNull_Ausgleichkasse = 1 AND [Ausgleichkasse] IS NULL) OR ([Ausgleichkasse"& _ 
                "] = @Original_Ausgleichkasse)) AND ((@IsNull_Berufsgenossenschaft = 1 AND [Berufs"& _ 
                "genossenschaft] IS NULL) OR ([Berufsgenossenschaft] = @Original_Berufsgenossensch"& _ 
                "aft)) AND ((@IsNull_Haftpflicht = 1 AND [Haftpflicht] IS NULL) OR ([Haftpflicht] "& _ 
                "= @Original_Haftpflicht)) AND ((@IsNull_Sonstige = 1 AND [Sonstige] IS NULL) OR ("& _ 
                "[Sonstige] = @Original_Sonstige)) AND ((@IsNull_LohngebundeneM = 1 AND [Lohngebun"& _ 
                "deneM] IS NULL) OR ([LohngebundeneM] = @Original_LohngebundeneM)) AND ((@IsNull_L"& _ 
                "ohngebundeneA = 1 AND [LohngebundeneA] IS NULL) OR ([LohngebundeneA] = @Original_"& _ 
                "LohngebundeneA)) AND ((@IsNull_UrlaubInProzent = 1 AND [UrlaubInProzent] IS NULL)"& _ 
                " OR ([UrlaubInProzent] = @Original_UrlaubInProzent)) AND ((@IsNull_WeihnachtInPr"& _ 
                "ozent = 1 AND [WeihnachtInProzent] IS NULL) OR ([WeihnachtInProzent] = @Original_"& _ 
                "WeihnachtInProzent)) AND ((@IsNull_AusgleichInProzent = 1 AND [AusgleichInProzent"& _ 
                "] IS NULL) OR ([AusgleichInProzent] = @Original_AusgleichInProzent)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KostenID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalendertage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalendertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArbeitszeitProTag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArbeitszeitProTag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SamstageSonntage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SamstageSonntage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Feiertage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Feiertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubstageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubstageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KrankheitstageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KrankheitstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KrankheitstageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KrankheitstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchultageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchultageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchultageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchultageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FortbildungM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FortbildungM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FortbildungA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FortbildungA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TariflAusfalltageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TariflAusfalltageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TariflAusfalltageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TariflAusfalltageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnproduktiveStundenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnproduktiveStundenM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnproduktiveStundenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnproduktiveStundenA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubsgeldM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubsgeldM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubsgeldA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubsgeldA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VLeistungenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VLeistungenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SonstigeLeistungenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstigeLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SonstigeLeistungenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstigeLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_StundenLohnM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StundenLohnM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_StundenLohnA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StundenLohnA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kranken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kranken", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Renten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Renten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Arbeitslosen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Arbeitslosen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Ausgleichkasse", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Ausgleichkasse", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Berufsgenossenschaft", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Berufsgenossenschaft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Haftpflicht", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Haftpflicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sonstige", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sonstige", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WeihnachtInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WeihnachtInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AusgleichInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AusgleichInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_LohngebKosten] ([Kalendertage], [ArbeitszeitProTag], ["& _ 
                "SamstageSonntage], [Feiertage], [UrlaubstageM], [UrlaubstageA], [KrankheitstageM]"& _ 
                ", [KrankheitstageA], [SchultageM], [SchultageA], [FortbildungM], [FortbildungA], "& _ 
                "[TariflAusfalltageM], [TariflAusfalltageA], [UnproduktiveStundenM], [Unproduktive"& _ 
                "StundenA], [UrlaubsgeldM], [UrlaubsgeldA], [VLeistungenM], [VLeistungenA], [Sonst"& _ 
                "igeLeistungenM], [SonstigeLeistungenA], [StundenLohnM], [StundenLohnA], [Kranken]"& _ 
                ", [Renten], [Arbeitslosen], [Ausgleichkasse], [Berufsgenossenschaft], [Haftpflich"& _ 
                "t], [Sonstige], [LohngebundeneM], [LohngebundeneA], [UrlaubInProzent], [Weihnacht"& _ 
                "InProzent], [AusgleichInProzent]) VALUES (@Kalendertage, @ArbeitszeitProTag, @Sam"& _ 
                "stageSonntage, @Feiertage, @UrlaubstageM, @UrlaubstageA, @KrankheitstageM, @Krank"& _ 
                "heitstageA, @SchultageM, @SchultageA, @FortbildungM, @FortbildungA, @TariflAusfal"& _ 
                "ltageM, @TariflAusfalltageA, @UnproduktiveStundenM, @UnproduktiveStundenA, @Urlau"& _ 
                "bsgeldM, @UrlaubsgeldA, @VLeistungenM, @VLeistungenA, @SonstigeLeistungenM, @Sonst"& _ 
                "igeLeistungenA, @StundenLohnM, @StundenLohnA, @Kranken, @Renten, @Arbeitslosen, @"& _ 
                "Ausgleichkasse, @Berufsgenossenschaft, @Haftpflicht, @Sonstige, @LohngebundeneM,"& _ 
                " @LohngebundeneA, @UrlaubInProzent, @WeihnachtInProzent, @AusgleichInProzent);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KostenID, Kalendertage, ArbeitszeitProTag,"& _ 
                " SamstageSonntage, Feiertage, UrlaubstageM, UrlaubstageA, KrankheitstageM, Krankh"& _ 
                "eitstageA, SchultageM, SchultageA, FortbildungM, FortbildungA, TariflAusfalltage"& _ 
                "M, TariflAusfalltageA, UnproduktiveStundenM, UnproduktiveStundenA, UrlaubsgeldM,"& _ 
                " UrlaubsgeldA, VLeistungenM, VLeistungenA, SonstigeLeistungenM, SonstigeLeistunge"& _ 
                "nA, StundenLohnM, StundenLohnA, Kranken, Renten, Arbeitslosen, Ausgleichkasse, Be"& _ 
                "rufsgenossenschaft, Haftpflicht, Sonstige, LohngebundeneM, LohngebundeneA, Urlaub"& _ 
                "InProzent, WeihnachtInProzent, AusgleichInProzent FROM Auftrag_LohngebKosten WHE"& _ 
                "RE (KostenID = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalendertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitszeitProTag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SamstageSonntage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Feiertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KrankheitstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KrankheitstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchultageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchultageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FortbildungM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FortbildungA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TariflAusfalltageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TariflAusfalltageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnproduktiveStundenM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnproduktiveStundenA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubsgeldM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubsgeldA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstigeLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstigeLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenLohnM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenLohnA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kranken", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Renten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Arbeitslosen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausgleichkasse", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Berufsgenossenschaft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Haftpflicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sonstige", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WeihnachtInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusgleichInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_LohngebKosten] SET [Kalendertage] = @Kalendertage, [Arbeits"& _ 
                "zeitProTag] = @ArbeitszeitProTag, [SamstageSonntage] = @SamstageSonntage, [Feier"& _ 
                "tage] = @Feiertage, [UrlaubstageM] = @UrlaubstageM, [UrlaubstageA] = @Urlaubstag"& _ 
                "eA, [KrankheitstageM] = @KrankheitstageM, [KrankheitstageA] = @KrankheitstageA, "& _ 
                "[SchultageM] = @SchultageM, [SchultageA] = @SchultageA, [FortbildungM] = @Fortbil"& _ 
                "dungM, [FortbildungA] = @FortbildungA, [TariflAusfalltageM] = @TariflAusfalltage"& _ 
                "M, [TariflAusfalltageA] = @TariflAusfalltageA, [UnproduktiveStundenM] = @Unprodu"& _ 
                "ktiveStundenM, [UnproduktiveStundenA] = @UnproduktiveStundenA, [UrlaubsgeldM] = "& _ 
                "@UrlaubsgeldM, [UrlaubsgeldA] = @UrlaubsgeldA, [VLeistungenM] = @VLeistungenM, ["& _ 
                "VLeistungenA] = @VLeistungenA, [SonstigeLeistungenM] = @SonstigeLeistungenM, [Son"& _ 
                "stigeLeistungenA] = @SonstigeLeistungenA, [StundenLohnM] = @StundenLohnM, [Stunde"& _ 
                "nLohnA] = @StundenLohnA, [Kranken] = @Kranken, [Renten] = @Renten, [Arbeitslosen]"& _ 
                " = @Arbeitslosen, [Ausgleichkasse] = @Ausgleichkasse, [Berufsgenossenschaft] = @B"& _ 
                "erufsgenossenschaft, [Haftpflicht] = @Haftpflicht, [Sonstige] = @Sonstige, [Lohng"& _ 
                "ebundeneM] = @LohngebundeneM, [LohngebundeneA] = @LohngebundeneA, [UrlaubInProzen"& _ 
                "t] = @UrlaubInProzent, [WeihnachtInProzent] = @WeihnachtInProzent, [AusgleichInPr"& _ 
                "ozent] = @AusgleichInProzent WHERE (([KostenID] = @Original_KostenID) AND ((@IsNu"& _ 
                "ll_Kalendertage = 1 AND [Kalendertage] IS NULL) OR ([Kalendertage] = @Original_Ka"& _ 
                "lendertage)) AND ((@IsNull_ArbeitszeitProTag = 1 AND [ArbeitszeitProTag] IS NULL)"& _ 
                " OR ([ArbeitszeitProTag] = @Original_ArbeitszeitProTag)) AND ((@IsNull_SamstageSo"& _ 
                "nntage = 1 AND [SamstageSonntage] IS NULL) OR ([SamstageSonntage] = @Original_Sam"& _ 
                "stageSonntage)) AND ((@IsNull_Feiertage = 1 AND [Feiertage] IS NULL) OR ([Feierta"& _ 
                "ge] = @Original_Feiertage)) AND ((@IsNull_UrlaubstageM = 1 AND [UrlaubstageM] IS "& _ 
                "NULL) OR ([UrlaubstageM] = @Original_UrlaubstageM)) AND ((@IsNull_UrlaubstageA = "& _ 
                "1 AND [UrlaubstageA] IS NULL) OR ([UrlaubstageA] = @Original_UrlaubstageA)) AND ("& _ 
                "(@IsNull_KrankheitstageM = 1 AND [KrankheitstageM] IS NULL) OR ([KrankheitstageM]"& _ 
                " = @Original_KrankheitstageM)) AND ((@IsNull_KrankheitstageA = 1 AND [Krankheitst"& _ 
                "ageA] IS NULL) OR ([KrankheitstageA] = @Original_KrankheitstageA)) AND ((@IsNull_"& _ 
                "SchultageM = 1 AND [SchultageM] IS NULL) OR ([SchultageM] = @Original_SchultageM)"& _ 
                ") AND ((@IsNull_SchultageA = 1 AND [SchultageA] IS NULL) OR ([SchultageA] = @Orig"& _ 
                "inal_SchultageA)) AND ((@IsNull_FortbildungM = 1 AND [FortbildungM] IS NULL) OR ("& _ 
                "[FortbildungM] = @Original_FortbildungM)) AND ((@IsNull_FortbildungA = 1 AND [For"& _ 
                "tbildungA] IS NULL) OR ([FortbildungA] = @Original_FortbildungA)) AND ((@IsNull_T"& _ 
                "ariflAusfalltageM = 1 AND [TariflAusfalltageM] IS NULL) OR ([TariflAusfalltageM] "& _ 
                "= @Original_TariflAusfalltageM)) AND ((@IsNull_TariflAusfalltageA = 1 AND [Tarifl"& _ 
                "Ausfalltage"& _ 
                "A] IS NULL) OR ([TariflAusfalltageA] = @Original_TariflAusfalltageA)) AND ((@IsNu"& _ 
                "ll_UnproduktiveStundenM = 1 AND [UnproduktiveStundenM] IS NULL) OR ([Unproduktive"& _ 
                "StundenM] = @Original_UnproduktiveStundenM)) AND ((@IsNull_UnproduktiveStundenA ="& _ 
                " 1 AND [UnproduktiveStundenA] IS NULL) OR ([UnproduktiveStundenA] = @Original_Unp"& _ 
                "roduktiveStundenA)) AND ((@IsNull_UrlaubsgeldM = 1 AND [UrlaubsgeldM] IS NULL) OR"& _ 
                " ([UrlaubsgeldM] = @Original_UrlaubsgeldM)) AND ((@IsNull_UrlaubsgeldA = 1 AND [U"& _ 
                "rlaubsgeldA] IS NULL) OR ([UrlaubsgeldA] = @Original_UrlaubsgeldA)) AND ((@IsNull"& _ 
                "_VLeistungenM = 1 AND [VLeistungenM] IS NULL) OR ([VLeistungenM] = @Original_VLei"& _ 
                "stungenM)) AND ((@IsNull_VLeistungenA = 1 AND [VLeistungenA] IS NULL) OR ([VLeist"& _ 
                "ungenA] = @Original_VLeistungenA)) AND ((@IsNull_SonstigeLeistungenM = 1 AND [Son"& _ 
                "stigeLeistungenM] IS NULL) OR ([SonstigeLeistungenM] = @Original_SonstigeLeistung"& _ 
                "enM)) AND ((@IsNull_SonstigeLeistungenA = 1 AND [SonstigeLeistungenA] IS NULL) OR"& _ 
                " ([SonstigeLeistungenA] = @Original_SonstigeLeistungenA)) AND ((@IsNull_StundenLo"& _ 
                "hnM = 1 AND [StundenLohnM] IS NULL) OR ([StundenLohnM] = @Original_StundenLohnM))"& _ 
                " AND ((@IsNull_StundenLohnA = 1 AND [StundenLohnA] IS NULL) OR ([StundenLohnA] = "& _ 
                "@Original_StundenLohnA)) AND ((@IsNull_Kranken = 1 AND [Kranken] IS NULL) OR ([Kr"& _ 
                "anken] = @Original_Kranken)) AND ((@IsNull_Renten = 1 AND [Renten] IS NULL) OR (["& _ 
                "Renten] = @Original_Renten)) AND ((@IsNull_Arbeitslosen = 1 AND [Arbeitslosen] IS"& _ 
                " NULL) OR ([Arbeitslosen] = @Original_Arbeitslosen)) AND ((@IsNull_Ausgleichkasse"& _ 
                " = 1 AND [Ausgleichkasse] IS NULL) OR ([Ausgleichkasse] = @Original_Ausgleichkass"& _ 
                "e)) AND ((@IsNull_Berufsgenossenschaft = 1 AND [Berufsgenossenschaft] IS NULL) OR"& _ 
                " ([Berufsgenossenschaft] = @Original_Berufsgenossenschaft)) AND ((@IsNull_Haftpfl"& _ 
                "icht = 1 AND [Haftpflicht] IS NULL) OR ([Haftpflicht] = @Original_Haftpflicht)) A"& _ 
                "ND ((@IsNull_Sonstige = 1 AND [Sonstige] IS NULL) OR ([Sonstige] = @Original_Sons"& _ 
                "tige)) AND ((@IsNull_LohngebundeneM = 1 AND [LohngebundeneM] IS NULL) OR ([Lohngeb"& _ 
                "undeneM] = @Original_LohngebundeneM)) AND ((@IsNull_LohngebundeneA = 1 AND [Lohng"& _ 
                "ebundeneA] IS NULL) OR ([LohngebundeneA] = @Original_LohngebundeneA)) AND ((@IsNu"& _ 
                "ll_UrlaubInProzent = 1 AND [UrlaubInProzent] IS NULL) OR ([UrlaubInProzent] = @Or"& _ 
                "iginal_UrlaubInProzent)) AND ((@IsNull_WeihnachtInProzent = 1 AND [WeihnachtInPro"& _ 
                "zent] IS NULL) OR ([WeihnachtInProzent] = @Original_WeihnachtInProzent)) AND ((@I"& _ 
                "sNull_AusgleichInProzent = 1 AND [AusgleichInProzent] IS NULL) OR ([AusgleichInPr"& _ 
                "ozent] = @Original_AusgleichInProzent)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KostenID, Kalendertage, Arbeitsz"& _ 
                "eitProTag, SamstageSonntage, Feiertage, UrlaubstageM, UrlaubstageA, KrankheitstageM"& _ 
                ", KrankheitstageA, SchultageM, SchultageA, FortbildungM, FortbildungA, TariflAusf"& _ 
                "alltageM, TariflAusfalltageA, UnproduktiveStundenM, UnproduktiveStundenA, Urlaubs"& _ 
                "geldM, UrlaubsgeldA, VLeistungenM, VLeistungenA, SonstigeLeistungenM, SonstigeLei"& _ 
                "stungenA, StundenLohnM, StundenLohnA, Kranken, Renten, Arbeitslosen, Ausgleichkas"& _ 
                "se, Berufsgenossenschaft, Haftpflicht, Sonstige, LohngebundeneM, LohngebundeneA, "& _ 
                "UrlaubInProzent, WeihnachtInProzent, AusgleichInProzent FROM Auftrag_LohngebKoste"& _ 
                "n WHERE (KostenID = @KostenID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalendertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitszeitProTag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SamstageSonntage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Feiertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KrankheitstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KrankheitstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchultageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchultageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FortbildungM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FortbildungA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TariflAusfalltageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TariflAusfalltageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnproduktiveStundenM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnproduktiveStundenA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubsgeldM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubsgeldA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstigeLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstigeLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenLohnM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenLohnA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kranken", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Renten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Arbeitslosen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausgleichkasse", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Berufsgenossenschaft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Haftpflicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sonstige", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UrlaubInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WeihnachtInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusgleichInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KostenID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalendertage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalendertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalendertage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArbeitszeitProTag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArbeitszeitProTag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArbeitszeitProTag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SamstageSonntage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SamstageSonntage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SamstageSonntage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Feiertage", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Feiertage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Feiertage", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubstageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubstageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubstageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KrankheitstageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KrankheitstageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KrankheitstageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KrankheitstageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KrankheitstageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchultageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchultageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchultageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchultageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchultageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FortbildungM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FortbildungM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_FortbildungA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FortbildungA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FortbildungA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TariflAusfalltageM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TariflAusfalltageM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TariflAusfalltageA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TariflAusfalltageA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TariflAusfalltageA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnproduktiveStundenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnproduktiveStundenM", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UnproduktiveStundenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnproduktiveStundenA", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnproduktiveStundenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubsgeldM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubsgeldM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubsgeldA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubsgeldA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubsgeldA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VLeistungenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_VLeistungenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VLeistungenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SonstigeLeistungenM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstigeLeistungenM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SonstigeLeistungenA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstigeLeistungenA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstigeLeistungenA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_StundenLohnM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StundenLohnM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_StundenLohnA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_StundenLohnA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenLohnA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kranken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kranken", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kranken", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Renten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Renten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Renten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Arbeitslosen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Arbeitslosen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Arbeitslosen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Ausgleichkasse", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Ausgleichkasse", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausgleichkasse", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Berufsgenossenschaft", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Berufsgenossenschaft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Berufsgenossenschaft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Haftpflicht", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Haftpflicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Haftpflicht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sonstige", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sonstige", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sonstige", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneM", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneM", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneA", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneA", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UrlaubInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UrlaubInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UrlaubInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_WeihnachtInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WeihnachtInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WeihnachtInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AusgleichInProzent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AusgleichInProzent", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgleichInProzent", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KostenID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT KostenID, Kalendertage, ArbeitszeitProTag, SamstageSonntage, Feiertage, Url"& _ 
                "aubstageM, UrlaubstageA, KrankheitstageM, KrankheitstageA, SchultageM, SchultageA"& _ 
                ", FortbildungM, FortbildungA, TariflAusfalltageM, TariflAusfalltageA, Unproduktiv"& _ 
                "eStundenM, UnproduktiveStundenA, UrlaubsgeldM, UrlaubsgeldA, VLeistungenM, VLeist"& _ 
                "ungenA, SonstigeLeistungenM, SonstigeLeistungenA, StundenLohnM, StundenLohnA, Kra"& _ 
                "nken, Renten, Arbeitslosen, Ausgleichkasse, Berufsgenossenschaft, Haftpflicht, So"& _ 
                "nstige, LohngebundeneM, LohngebundeneA, UrlaubInProzent, WeihnachtInProzent, Ausg"& _ 
                "leichInProzent FROM dbo.Auftrag_LohngebKosten"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT KostenID, Kalendertage, ArbeitszeitProTag, SamstageSonntage, Feiertage, Url"& _ 
                "aubstageM, UrlaubstageA, KrankheitstageM, KrankheitstageA, SchultageM, SchultageA"& _ 
                ", FortbildungM, FortbildungA, TariflAusfalltageM, TariflAusfalltageA, Unproduktiv"& _ 
                "eStundenM, UnproduktiveStundenA, UrlaubsgeldM, UrlaubsgeldA, VLeistungenM, VLeist"& _ 
                "ungenA, SonstigeLeistungenM, SonstigeLeistungenA, StundenLohnM, StundenLohnA, Kra"& _ 
                "nken, Renten, Arbeitslosen, Ausgleichkasse, Berufsgenossenschaft, Haftpflicht, So"& _ 
                "nstige, LohngebundeneM, LohngebundeneA, UrlaubInProzent, WeihnachtInProzent, Ausg"& _ 
                "leichInProzent FROM dbo.Auftrag_LohngebKosten WHERE KostenID=@KostenID"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KostenID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable = New tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByKostenID(ByVal dataTable As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable, ByVal KostenID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(KostenID,Integer)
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
        Public Overloads Overridable Function GetDataByKostenID(ByVal KostenID As Integer) As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(KostenID,Integer)
            Dim dataTable As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable = New tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_LohngebKosten.Auftrag_LohngebKostenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_LohngebKosten) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_LohngebKosten")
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
                    ByVal Original_KostenID As Integer,  _
                    ByVal Original_Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Original_Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Original_Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Original_Renten As Global.System.Nullable(Of Double),  _
                    ByVal Original_Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Original_Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Original_Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Original_Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_AusgleichInProzent As Global.System.Nullable(Of Double)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_KostenID,Integer)
            If (Original_Kalendertage.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Kalendertage.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_ArbeitszeitProTag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ArbeitszeitProTag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_SamstageSonntage.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_SamstageSonntage.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Original_Feiertage.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Feiertage.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubstageM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_UrlaubstageM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubstageA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_UrlaubstageA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_KrankheitstageM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_KrankheitstageM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_KrankheitstageA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_KrankheitstageA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_SchultageM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_SchultageM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_SchultageA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_SchultageA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_FortbildungM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_FortbildungM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_FortbildungA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_FortbildungA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_TariflAusfalltageM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_TariflAusfalltageM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_TariflAusfalltageA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_TariflAusfalltageA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Original_UnproduktiveStundenM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_UnproduktiveStundenM.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_UnproduktiveStundenA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_UnproduktiveStundenA.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubsgeldM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_UrlaubsgeldM.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubsgeldA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_UrlaubsgeldA.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_VLeistungenM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_VLeistungenM.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_VLeistungenA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_VLeistungenA.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Original_SonstigeLeistungenM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_SonstigeLeistungenM.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_SonstigeLeistungenA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_SonstigeLeistungenA.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_StundenLohnM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(Original_StundenLohnM.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_StundenLohnA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(Original_StundenLohnA.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_Kranken.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(Original_Kranken.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_Renten.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(Original_Renten.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_Arbeitslosen.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(Original_Arbeitslosen.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Original_Ausgleichkasse.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(56).Value = CType(Original_Ausgleichkasse.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (Original_Berufsgenossenschaft.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = CType(Original_Berufsgenossenschaft.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Original_Haftpflicht.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = CType(Original_Haftpflicht.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Original_Sonstige.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = CType(Original_Sonstige.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Original_LohngebundeneM.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = CType(Original_LohngebundeneM.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Original_LohngebundeneA.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = CType(Original_LohngebundeneA.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubInProzent.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = CType(Original_UrlaubInProzent.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_WeihnachtInProzent.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = CType(Original_WeihnachtInProzent.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_AusgleichInProzent.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(72).Value = CType(Original_AusgleichInProzent.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(72).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert( _
                    ByVal Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Renten As Global.System.Nullable(Of Double),  _
                    ByVal Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal AusgleichInProzent As Global.System.Nullable(Of Double)) As Integer
            If (Kalendertage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Kalendertage.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ArbeitszeitProTag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ArbeitszeitProTag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (SamstageSonntage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(SamstageSonntage.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Feiertage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Feiertage.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (UrlaubstageM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(UrlaubstageM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (UrlaubstageA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(UrlaubstageA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (KrankheitstageM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(KrankheitstageM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (KrankheitstageA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(KrankheitstageA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (SchultageM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(SchultageM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SchultageA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(SchultageA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (FortbildungM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(FortbildungM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (FortbildungA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(FortbildungA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (TariflAusfalltageM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TariflAusfalltageM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (TariflAusfalltageA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TariflAusfalltageA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (UnproduktiveStundenM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(UnproduktiveStundenM.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (UnproduktiveStundenA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(UnproduktiveStundenA.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (UrlaubsgeldM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(UrlaubsgeldM.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (UrlaubsgeldA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(UrlaubsgeldA.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VLeistungenM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(VLeistungenM.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (VLeistungenA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(VLeistungenA.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (SonstigeLeistungenM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(SonstigeLeistungenM.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (SonstigeLeistungenA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(SonstigeLeistungenA.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (StundenLohnM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(StundenLohnM.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (StundenLohnA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(StundenLohnA.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Kranken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Kranken.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Renten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Renten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Arbeitslosen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Arbeitslosen.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Ausgleichkasse.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Ausgleichkasse.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Berufsgenossenschaft.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Berufsgenossenschaft.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Haftpflicht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Haftpflicht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Sonstige.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Sonstige.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(LohngebundeneM.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(LohngebundeneA.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (UrlaubInProzent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(UrlaubInProzent.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (WeihnachtInProzent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(WeihnachtInProzent.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AusgleichInProzent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(AusgleichInProzent.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update( _
                    ByVal Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Renten As Global.System.Nullable(Of Double),  _
                    ByVal Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal AusgleichInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_KostenID As Integer,  _
                    ByVal Original_Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Original_Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Original_Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Original_Renten As Global.System.Nullable(Of Double),  _
                    ByVal Original_Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Original_Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Original_Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Original_Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_AusgleichInProzent As Global.System.Nullable(Of Double),  _
                    ByVal KostenID As Integer) As Integer
            If (Kalendertage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Kalendertage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ArbeitszeitProTag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ArbeitszeitProTag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (SamstageSonntage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SamstageSonntage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Feiertage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Feiertage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (UrlaubstageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(UrlaubstageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (UrlaubstageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(UrlaubstageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (KrankheitstageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(KrankheitstageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (KrankheitstageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(KrankheitstageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (SchultageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(SchultageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SchultageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(SchultageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (FortbildungM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(FortbildungM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (FortbildungA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(FortbildungA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (TariflAusfalltageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(TariflAusfalltageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (TariflAusfalltageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(TariflAusfalltageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (UnproduktiveStundenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(UnproduktiveStundenM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (UnproduktiveStundenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(UnproduktiveStundenA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (UrlaubsgeldM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(UrlaubsgeldM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (UrlaubsgeldA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(UrlaubsgeldA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VLeistungenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(VLeistungenM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (VLeistungenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(VLeistungenA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (SonstigeLeistungenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(SonstigeLeistungenM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (SonstigeLeistungenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(SonstigeLeistungenA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (StundenLohnM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(StundenLohnM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (StundenLohnA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(StundenLohnA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Kranken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Kranken.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Renten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Renten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Arbeitslosen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Arbeitslosen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Ausgleichkasse.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Ausgleichkasse.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Berufsgenossenschaft.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Berufsgenossenschaft.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Haftpflicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Haftpflicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Sonstige.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Sonstige.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(LohngebundeneM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(LohngebundeneA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (UrlaubInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(UrlaubInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (WeihnachtInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(WeihnachtInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AusgleichInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(AusgleichInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_KostenID,Integer)
            If (Original_Kalendertage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Kalendertage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_ArbeitszeitProTag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_ArbeitszeitProTag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Original_SamstageSonntage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_SamstageSonntage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_Feiertage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_Feiertage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubstageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_UrlaubstageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubstageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_UrlaubstageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_KrankheitstageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_KrankheitstageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_KrankheitstageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_KrankheitstageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_SchultageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_SchultageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Original_SchultageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_SchultageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (Original_FortbildungM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_FortbildungM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Original_FortbildungA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_FortbildungA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Original_TariflAusfalltageM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_TariflAusfalltageM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Original_TariflAusfalltageA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_TariflAusfalltageA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Original_UnproduktiveStundenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_UnproduktiveStundenM.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Original_UnproduktiveStundenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_UnproduktiveStundenA.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubsgeldM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_UrlaubsgeldM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubsgeldA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_UrlaubsgeldA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Original_VLeistungenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_VLeistungenM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Original_VLeistungenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_VLeistungenA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (Original_SonstigeLeistungenM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_SonstigeLeistungenM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Original_SonstigeLeistungenA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_SonstigeLeistungenA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (Original_StundenLohnM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_StundenLohnM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (Original_StundenLohnA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_StundenLohnA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (Original_Kranken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_Kranken.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (Original_Renten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_Renten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (Original_Arbeitslosen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_Arbeitslosen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            If (Original_Ausgleichkasse.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_Ausgleichkasse.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            If (Original_Berufsgenossenschaft.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_Berufsgenossenschaft.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            End If
            If (Original_Haftpflicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_Haftpflicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            If (Original_Sonstige.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Sonstige.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_LohngebundeneM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_LohngebundeneM.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Original_LohngebundeneA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_LohngebundeneA.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Original_UrlaubInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_UrlaubInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (Original_WeihnachtInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_WeihnachtInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            End If
            If (Original_AusgleichInProzent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_AusgleichInProzent.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(109).Value = CType(KostenID,Integer)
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
                    ByVal Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Renten As Global.System.Nullable(Of Double),  _
                    ByVal Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal AusgleichInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_KostenID As Integer,  _
                    ByVal Original_Kalendertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_ArbeitszeitProTag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SamstageSonntage As Global.System.Nullable(Of Short),  _
                    ByVal Original_Feiertage As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_KrankheitstageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_SchultageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungM As Global.System.Nullable(Of Short),  _
                    ByVal Original_FortbildungA As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageM As Global.System.Nullable(Of Short),  _
                    ByVal Original_TariflAusfalltageA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenM As Global.System.Nullable(Of Short),  _
                    ByVal Original_UnproduktiveStundenA As Global.System.Nullable(Of Short),  _
                    ByVal Original_UrlaubsgeldM As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubsgeldA As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_VLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenM As Global.System.Nullable(Of Double),  _
                    ByVal Original_SonstigeLeistungenA As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnM As Global.System.Nullable(Of Double),  _
                    ByVal Original_StundenLohnA As Global.System.Nullable(Of Double),  _
                    ByVal Original_Kranken As Global.System.Nullable(Of Double),  _
                    ByVal Original_Renten As Global.System.Nullable(Of Double),  _
                    ByVal Original_Arbeitslosen As Global.System.Nullable(Of Double),  _
                    ByVal Original_Ausgleichkasse As Global.System.Nullable(Of Double),  _
                    ByVal Original_Berufsgenossenschaft As Global.System.Nullable(Of Double),  _
                    ByVal Original_Haftpflicht As Global.System.Nullable(Of Double),  _
                    ByVal Original_Sonstige As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneM As Global.System.Nullable(Of Double),  _
                    ByVal Original_LohngebundeneA As Global.System.Nullable(Of Double),  _
                    ByVal Original_UrlaubInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_WeihnachtInProzent As Global.System.Nullable(Of Double),  _
                    ByVal Original_AusgleichInProzent As Global.System.Nullable(Of Double)) As Integer
            Return Me.Update(Kalendertage, ArbeitszeitProTag, SamstageSonntage, Feiertage, UrlaubstageM, UrlaubstageA, KrankheitstageM, KrankheitstageA, SchultageM, SchultageA, FortbildungM, FortbildungA, TariflAusfalltageM, TariflAusfalltageA, UnproduktiveStundenM, UnproduktiveStundenA, UrlaubsgeldM, UrlaubsgeldA, VLeistungenM, VLeistungenA, SonstigeLeistungenM, SonstigeLeistungenA, StundenLohnM, StundenLohnA, Kranken, Renten, Arbeitslosen, Ausgleichkasse, Berufsgenossenschaft, Haftpflicht, Sonstige, LohngebundeneM, LohngebundeneA, UrlaubInProzent, WeihnachtInProzent, AusgleichInProzent, Original_KostenID, Original_Kalendertage, Original_ArbeitszeitProTag, Original_SamstageSonntage, Original_Feiertage, Original_UrlaubstageM, Original_UrlaubstageA, Original_KrankheitstageM, Original_KrankheitstageA, Original_SchultageM, Original_SchultageA, Original_FortbildungM, Original_FortbildungA, Original_TariflAusfalltageM, Original_TariflAusfalltageA, Original_UnproduktiveStundenM, Original_UnproduktiveStundenA, Original_UrlaubsgeldM, Original_UrlaubsgeldA, Original_VLeistungenM, Original_VLeistungenA, Original_SonstigeLeistungenM, Original_SonstigeLeistungenA, Original_StundenLohnM, Original_StundenLohnA, Original_Kranken, Original_Renten, Original_Arbeitslosen, Original_Ausgleichkasse, Original_Berufsgenossenschaft, Original_Haftpflicht, Original_Sonstige, Original_LohngebundeneM, Original_LohngebundeneA, Original_UrlaubInProzent, Original_WeihnachtInProzent, Original_AusgleichInProzent, Original_KostenID)
        End Function
    End Class
    
End Namespace
