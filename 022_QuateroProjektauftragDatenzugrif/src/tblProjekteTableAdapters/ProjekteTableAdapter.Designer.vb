Namespace tblProjekteTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ProjekteTableAdapter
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
            tableMapping.DataSetTable = "Projekte"
            tableMapping.ColumnMappings.Add("ProjektNr", "ProjektNr")
            tableMapping.ColumnMappings.Add("Bezeichnung", "Bezeichnung")
            tableMapping.ColumnMappings.Add("AnlageDatum", "AnlageDatum")
            tableMapping.ColumnMappings.Add("AdrBaustelle", "AdrBaustelle")
            tableMapping.ColumnMappings.Add("AdrKunde", "AdrKunde")
            tableMapping.ColumnMappings.Add("KundenSuchName", "KundenSuchName")
            tableMapping.ColumnMappings.Add("AdrBetreiber", "AdrBetreiber")
            tableMapping.ColumnMappings.Add("AdrAuftragAnschrift", "AdrAuftragAnschrift")
            tableMapping.ColumnMappings.Add("AngebotDatum", "AngebotDatum")
            tableMapping.ColumnMappings.Add("AngebotBetrag", "AngebotBetrag")
            tableMapping.ColumnMappings.Add("AuftragDatum", "AuftragDatum")
            tableMapping.ColumnMappings.Add("AuftragBetrag", "AuftragBetrag")
            tableMapping.ColumnMappings.Add("SchlußrechnungDatum", "SchlußrechnungDatum")
            tableMapping.ColumnMappings.Add("SchlußrechnungBetrag", "SchlußrechnungBetrag")
            tableMapping.ColumnMappings.Add("SchlußrechnungRechnNr", "SchlußrechnungRechnNr")
            tableMapping.ColumnMappings.Add("Abschlagrechnungen", "Abschlagrechnungen")
            tableMapping.ColumnMappings.Add("Gutschriften", "Gutschriften")
            tableMapping.ColumnMappings.Add("Energieberatung", "Energieberatung")
            tableMapping.ColumnMappings.Add("Wärmebedarf", "Wärmebedarf")
            tableMapping.ColumnMappings.Add("HeizflächenAuslegung", "HeizflächenAuslegung")
            tableMapping.ColumnMappings.Add("Blankett", "Blankett")
            tableMapping.ColumnMappings.Add("Materialbedarf", "Materialbedarf")
            tableMapping.ColumnMappings.Add("Lieferschein", "Lieferschein")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Projekte] WHERE (([ProjektNr] = @Original_ProjektNr) AND ((@I"& _ 
                "sNull_Bezeichnung = 1 AND [Bezeichnung] IS NULL) OR ([Bezeichnung] = @Original_B"& _ 
                "ezeichnung)) AND ((@IsNull_AnlageDatum = 1 AND [AnlageDatum] IS NULL) OR ([Anla"& _ 
                "geDatum] = @Original_AnlageDatum)) AND ((@IsNull_AdrBaustelle = 1 AND [AdrBaust"& _ 
                "elle] IS NULL) OR ([AdrBaustelle] = @Original_AdrBaustelle)) AND ((@IsNull_AdrKu"& _ 
                "nde = 1 AND [AdrKunde] IS NULL) OR ([AdrKunde] = @Original_AdrKunde)) AND ((@IsN"& _ 
                "ull_KundenSuchName = 1 AND [KundenSuchName] IS NULL) OR ([KundenSuchName] = @Ori"& _ 
                "ginal_KundenSuchName)) AND ((@IsNull_AdrBetreiber = 1 AND [AdrBetreiber] IS NULL"& _ 
                ") OR ([AdrBetreiber] = @Original_AdrBetreiber)) AND ((@IsNull_AdrAuftragAnschrif"& _ 
                "t = 1 AND [AdrAuftragAnschrift] IS NULL) OR ([AdrAuftragAnschrift] = @Original_A"& _ 
                "drAuftragAnschrift)) AND ((@IsNull_AngebotDatum = 1 AND [AngebotDatum] IS NULL) "& _ 
                "OR ([AngebotDatum] = @Original_AngebotDatum)) AND ((@IsNull_AngebotBetrag = 1 AN"& _ 
                "D [AngebotBetrag] IS NULL) OR ([AngebotBetrag] = @Original_AngebotBetrag)) AND ("& _ 
                "(@IsNull_AuftragDatum = 1 AND [AuftragDatum] IS NULL) OR ([AuftragDatum] = @Orig"& _ 
                "inal_AuftragDatum)) AND ((@IsNull_AuftragBetrag = 1 AND [AuftragBetrag] IS NULL)"& _ 
                " OR ([AuftragBetrag] = @Original_AuftragBetrag)) AND ((@IsNull_SchlußrechnungDat"& _ 
                "um = 1 AND [SchlußrechnungDatum] IS NULL) OR ([SchlußrechnungDatum] = @Original_"& _ 
                "SchlußrechnungDatum)) AND ((@IsNull_SchlußrechnungBetrag = 1 AND [Schlußrechnung"& _ 
                "Betrag] IS NULL) OR ([SchlußrechnungBetrag] = @Original_SchlußrechnungBetrag)) A"& _ 
                "ND ((@IsNull_SchlußrechnungRechnNr = 1 AND [SchlußrechnungRechnNr] IS NULL) OR ("& _ 
                "[SchlußrechnungRechnNr] = @Original_SchlußrechnungRechnNr)) AND ((@IsNull_Abschl"& _ 
                "agrechnungen = 1 AND [Abschlagrechnungen] IS NULL) OR ([Abschlagrechnungen] = @O"& _ 
                "riginal_Abschlagrechnungen)) AND ((@IsNull_Gutschriften = 1 AND [Gutschriften] I"& _ 
                "S NULL) OR ([Gutschriften] = @Original_Gutschriften)) AND ((@IsNull_Energieberat"& _ 
                "ung = 1 AND [Energieberatung] IS NULL) OR ([Energieberatung] = @Original_Energie"& _ 
                "beratung)) AND ((@IsNull_Wärmebedarf = 1 AND [Wärmebedarf] IS NULL) OR ([Wärmebe"& _ 
                "darf] = @Original_Wärmebedarf)) AND ((@IsNull_HeizflächenAuslegung = 1 AND [Heiz"& _ 
                "flächenAuslegung] IS NULL) OR ([HeizflächenAuslegung] = @Original_HeizflächenAus"& _ 
                "legung)) AND ((@IsNull_Blankett = 1 AND [Blankett] IS NULL) OR ([Blankett] = @Or"& _ 
                "iginal_Blankett)) AND ((@IsNull_Materialbedarf = 1 AND [Materialbedarf] IS NULL)"& _ 
                " OR ([Materialbedarf] = @Original_Materialbedarf)) AND ((@IsNull_Lieferschein = "& _ 
                "1 AND [Lieferschein] IS NULL) OR ([Lieferschein] = @Original_Lieferschein)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProjektNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Bezeichnung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnlageDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnlageDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AdrBaustelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBaustelle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdrBaustelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBaustelle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AdrKunde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrKunde", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdrKunde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrKunde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KundenSuchName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenSuchName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KundenSuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenSuchName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AdrBetreiber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBetreiber", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdrBetreiber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBetreiber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AdrAuftragAnschrift", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrAuftragAnschrift", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AdrAuftragAnschrift", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrAuftragAnschrift", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AngebotDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AngebotDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AngebotBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AngebotBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AuftragDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AuftragBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchlußrechnungDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlußrechnungDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchlußrechnungBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlußrechnungBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SchlußrechnungRechnNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungRechnNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlußrechnungRechnNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungRechnNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlagrechnungen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlagrechnungen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlagrechnungen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlagrechnungen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gutschriften", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschriften", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gutschriften", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschriften", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Energieberatung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Energieberatung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Energieberatung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Energieberatung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Wärmebedarf", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wärmebedarf", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Wärmebedarf", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wärmebedarf", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HeizflächenAuslegung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizflächenAuslegung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HeizflächenAuslegung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizflächenAuslegung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Blankett", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Blankett", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Blankett", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Blankett", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Materialbedarf", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Materialbedarf", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Materialbedarf", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Materialbedarf", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Lieferschein", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferschein", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Lieferschein", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferschein", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Projekte] ([ProjektNr], [Bezeichnung], [AnlageDatum], [AdrBaus"& _ 
                "telle], [AdrKunde], [KundenSuchName], [AdrBetreiber], [AdrAuftragAnschrift], [An"& _ 
                "gebotDatum], [AngebotBetrag], [AuftragDatum], [AuftragBetrag], [SchlußrechnungDa"& _ 
                "tum], [SchlußrechnungBetrag], [SchlußrechnungRechnNr], [Abschlagrechnungen], [Gu"& _ 
                "tschriften], [Energieberatung], [Wärmebedarf], [HeizflächenAuslegung], [Blankett"& _ 
                "], [Materialbedarf], [Lieferschein]) VALUES (@ProjektNr, @Bezeichnung, @AnlageDa"& _ 
                "tum, @AdrBaustelle, @AdrKunde, @KundenSuchName, @AdrBetreiber, @AdrAuftragAnschr"& _ 
                "ift, @AngebotDatum, @AngebotBetrag, @AuftragDatum, @AuftragBetrag, @SchlußrechnungDatum, @SchlußrechnungBetrag, @SchlußrechnungRechnNr, @Abschlagrechnungen, @Gutschriften, @Energieberatung, @Wärmebedarf, @HeizflächenAuslegung, @Blankett, @Materialbedarf, @Lieferschein);"& _ 
                Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProjektNr, Bezeichnung, AnlageDatum, AdrBaustelle, AdrKund"& _ 
                "e, KundenSuchName, AdrBetreiber, AdrAuftragAnschrift, AngebotDatum, AngebotBetra"& _ 
                "g, AuftragDatum, AuftragBetrag, SchlußrechnungDatum, SchlußrechnungBetrag, Schlu"& _ 
                "ßrechnungRechnNr, Abschlagrechnungen, Gutschriften, Energieberatung, Wärmebedarf"& _ 
                ", HeizflächenAuslegung, Blankett, Materialbedarf, Lieferschein FROM Projekte WHE"& _ 
                "RE (ProjektNr = @ProjektNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProjektNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnlageDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrBaustelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBaustelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrKunde", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrKunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenSuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenSuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrBetreiber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBetreiber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrAuftragAnschrift", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrAuftragAnschrift", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungRechnNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungRechnNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlagrechnungen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlagrechnungen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gutschriften", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschriften", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Energieberatung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Energieberatung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wärmebedarf", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wärmebedarf", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizflächenAuslegung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizflächenAuslegung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Blankett", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Blankett", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Materialbedarf", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Materialbedarf", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lieferschein", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Projekte"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                ProjektNr = "& _ 
                "@ProjektNr, Bezeichnung = @Bezeichnung, AnlageDatum = @AnlageDatum, AdrBaustelle"& _ 
                " = @AdrBaustelle, AdrKunde = @AdrKunde, KundenSuchName = @KundenSuchName, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "AdrBetreiber = @AdrBetreiber, AdrAuftragAnschrift = @AdrAuftragAnschrift, AngebotD"& _ 
                "atum = @AngebotDatum, AngebotBetrag = @AngebotBetrag, AuftragDatum = @AuftragDatu"& _ 
                "m, AuftragBetrag = @AuftragBetrag, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         SchlußrechnungDatum = @Schlußre"& _ 
                "chnungDatum, SchlußrechnungBetrag = @SchlußrechnungBetrag, SchlußrechnungRechnNr "& _ 
                "= @SchlußrechnungRechnNr, Abschlagrechnungen = @Abschlagrechnungen, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Gu"& _ 
                "tschriften = @Gutschriften, Energieberatung = @Energieberatung, Wärmebedarf = @Wä"& _ 
                "rmebedarf, HeizflächenAuslegung = @HeizflächenAuslegung, Blankett = @Blankett, Ma"& _ 
                "terialbedarf = @Materialbedarf, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Lieferschein = @Lieferschein"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (ProjektNr"& _ 
                " = @Original_ProjektNr); "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProjektNr, Bezeichnung, AnlageDatum, AdrBaustelle, A"& _ 
                "drKunde, KundenSuchName, AdrBetreiber, AdrAuftragAnschrift, AngebotDatum, AngebotB"& _ 
                "etrag, AuftragDatum, AuftragBetrag, SchlußrechnungDatum, SchlußrechnungBetrag, S"& _ 
                "chlußrechnungRechnNr, Abschlagrechnungen, Gutschriften, Energieberatung, Wärmebe"& _ 
                "darf, HeizflächenAuslegung, Blankett, Materialbedarf, Lieferschein FROM Projekte"& _ 
                " WHERE (ProjektNr = @ProjektNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProjektNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.VarChar, 100, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnlageDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrBaustelle", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBaustelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrKunde", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrKunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenSuchName", Global.System.Data.SqlDbType.VarChar, 30, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenSuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrBetreiber", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrBetreiber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AdrAuftragAnschrift", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AdrAuftragAnschrift", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AngebotBetrag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AngebotBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragBetrag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungBetrag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlußrechnungRechnNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlußrechnungRechnNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlagrechnungen", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlagrechnungen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gutschriften", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Gutschriften", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Energieberatung", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Energieberatung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wärmebedarf", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Wärmebedarf", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizflächenAuslegung", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizflächenAuslegung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Blankett", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Blankett", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Materialbedarf", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Materialbedarf", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lieferschein", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProjektNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT ProjektNr, Bezeichnung, AnlageDatum, AdrBaustelle, AdrKunde, KundenSuchNam"& _ 
                "e, AdrBetreiber, AdrAuftragAnschrift, AngebotDatum, AngebotBetrag, AuftragDatum, "& _ 
                "AuftragBetrag, SchlußrechnungDatum, SchlußrechnungBetrag, SchlußrechnungRechnNr,"& _ 
                " Abschlagrechnungen, Gutschriften, Energieberatung, Wärmebedarf, HeizflächenAusl"& _ 
                "egung, Blankett, Materialbedarf, Lieferschein FROM dbo.Projekte"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ProjektNr, Bezeichnung, AnlageDatum, AdrBaustelle, AdrKunde, KundenSuchNam"& _ 
                "e, AdrBetreiber, AdrAuftragAnschrift, AngebotDatum, AngebotBetrag, AuftragDatum, "& _ 
                "AuftragBetrag, SchlußrechnungDatum, SchlußrechnungBetrag, SchlußrechnungRechnNr,"& _ 
                " Abschlagrechnungen, Gutschriften, Energieberatung, Wärmebedarf, HeizflächenAusl"& _ 
                "egung, Blankett, Materialbedarf, Lieferschein FROM dbo.Projekte"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE ProjektNr"& _ 
                "=@ProjektNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProjektNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblProjekte.ProjekteDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblProjekte.ProjekteDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblProjekte.ProjekteDataTable = New tblProjekte.ProjekteDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByProjektNr(ByVal dataTable As tblProjekte.ProjekteDataTable, ByVal ProjektNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProjektNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProjektNr,String)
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
        Public Overloads Overridable Function GetDataByProjektNr(ByVal ProjektNr As String) As tblProjekte.ProjekteDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProjektNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProjektNr,String)
            End If
            Dim dataTable As tblProjekte.ProjekteDataTable = New tblProjekte.ProjekteDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblProjekte.ProjekteDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblProjekte) As Integer
            Return Me.Adapter.Update(dataSet, "Projekte")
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
                    ByVal Original_ProjektNr As String,  _
                    ByVal Original_Bezeichnung As String,  _
                    ByVal Original_AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_AdrBaustelle As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AdrKunde As Global.System.Nullable(Of Integer),  _
                    ByVal Original_KundenSuchName As String,  _
                    ByVal Original_AdrBetreiber As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AdrAuftragAnschrift As Global.System.Nullable(Of Integer),  _
                    ByVal Original_AngebotDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_AngebotBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_AuftragDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_AuftragBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SchlußrechnungDatum As Global.System.Nullable(Of Date),  _
                    ByVal Original_SchlußrechnungBetrag As Global.System.Nullable(Of Double),  _
                    ByVal Original_SchlußrechnungRechnNr As String,  _
                    ByVal Original_Abschlagrechnungen As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Gutschriften As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Energieberatung As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Wärmebedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_HeizflächenAuslegung As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Blankett As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Materialbedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_Lieferschein As Global.System.Nullable(Of Boolean)) As Integer
            If (Original_ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProjektNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProjektNr,String)
            End If
            If (Original_Bezeichnung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Bezeichnung,String)
            End If
            If (Original_AnlageDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_AnlageDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_AdrBaustelle.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_AdrBaustelle.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Original_AdrKunde.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_AdrKunde.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_KundenSuchName Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_KundenSuchName,String)
            End If
            If (Original_AdrBetreiber.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_AdrBetreiber.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Original_AdrAuftragAnschrift.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_AdrAuftragAnschrift.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Original_AngebotDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_AngebotDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_AngebotBetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_AngebotBetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_AuftragDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_AuftragDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_AuftragBetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_AuftragBetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_SchlußrechnungDatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_SchlußrechnungDatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_SchlußrechnungBetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_SchlußrechnungBetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Original_SchlußrechnungRechnNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_SchlußrechnungRechnNr,String)
            End If
            If (Original_Abschlagrechnungen.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_Abschlagrechnungen.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_Gutschriften.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_Gutschriften.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_Energieberatung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_Energieberatung.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_Wärmebedarf.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_Wärmebedarf.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Original_HeizflächenAuslegung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_HeizflächenAuslegung.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_Blankett.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(Original_Blankett.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Original_Materialbedarf.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(Original_Materialbedarf.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_Lieferschein.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(Original_Lieferschein.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(44).Value = Global.System.DBNull.Value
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
                    ByVal ProjektNr As String,  _
                    ByVal Bezeichnung As String,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AdrBaustelle As Global.System.Nullable(Of Integer),  _
                    ByVal AdrKunde As Global.System.Nullable(Of Integer),  _
                    ByVal KundenSuchName As String,  _
                    ByVal AdrBetreiber As Global.System.Nullable(Of Integer),  _
                    ByVal AdrAuftragAnschrift As Global.System.Nullable(Of Integer),  _
                    ByVal AngebotDatum As Global.System.Nullable(Of Date),  _
                    ByVal AngebotBetrag As Global.System.Nullable(Of Double),  _
                    ByVal AuftragDatum As Global.System.Nullable(Of Date),  _
                    ByVal AuftragBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungDatum As Global.System.Nullable(Of Date),  _
                    ByVal SchlußrechnungBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungRechnNr As String,  _
                    ByVal Abschlagrechnungen As Global.System.Nullable(Of Boolean),  _
                    ByVal Gutschriften As Global.System.Nullable(Of Boolean),  _
                    ByVal Energieberatung As Global.System.Nullable(Of Boolean),  _
                    ByVal Wärmebedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal HeizflächenAuslegung As Global.System.Nullable(Of Boolean),  _
                    ByVal Blankett As Global.System.Nullable(Of Boolean),  _
                    ByVal Materialbedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal Lieferschein As Global.System.Nullable(Of Boolean)) As Integer
            If (ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProjektNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProjektNr,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (AnlageDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(AnlageDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (AdrBaustelle.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(AdrBaustelle.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (AdrKunde.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(AdrKunde.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (KundenSuchName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(KundenSuchName,String)
            End If
            If (AdrBetreiber.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(AdrBetreiber.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (AdrAuftragAnschrift.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(AdrAuftragAnschrift.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (AngebotDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(AngebotDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (AngebotBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(AngebotBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (AuftragDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(AuftragDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AuftragBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(AuftragBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SchlußrechnungDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(SchlußrechnungBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungRechnNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(SchlußrechnungRechnNr,String)
            End If
            If (Abschlagrechnungen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Abschlagrechnungen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Gutschriften.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Gutschriften.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Energieberatung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Energieberatung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Wärmebedarf.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Wärmebedarf.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HeizflächenAuslegung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(HeizflächenAuslegung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Blankett.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Blankett.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Materialbedarf.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Materialbedarf.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Lieferschein.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Lieferschein.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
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
                    ByVal ProjektNr As String,  _
                    ByVal Bezeichnung As String,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AdrBaustelle As Global.System.Nullable(Of Integer),  _
                    ByVal AdrKunde As Global.System.Nullable(Of Integer),  _
                    ByVal KundenSuchName As String,  _
                    ByVal AdrBetreiber As Global.System.Nullable(Of Integer),  _
                    ByVal AdrAuftragAnschrift As Global.System.Nullable(Of Integer),  _
                    ByVal AngebotDatum As Global.System.Nullable(Of Date),  _
                    ByVal AngebotBetrag As Global.System.Nullable(Of Double),  _
                    ByVal AuftragDatum As Global.System.Nullable(Of Date),  _
                    ByVal AuftragBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungDatum As Global.System.Nullable(Of Date),  _
                    ByVal SchlußrechnungBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungRechnNr As String,  _
                    ByVal Abschlagrechnungen As Global.System.Nullable(Of Boolean),  _
                    ByVal Gutschriften As Global.System.Nullable(Of Boolean),  _
                    ByVal Energieberatung As Global.System.Nullable(Of Boolean),  _
                    ByVal Wärmebedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal HeizflächenAuslegung As Global.System.Nullable(Of Boolean),  _
                    ByVal Blankett As Global.System.Nullable(Of Boolean),  _
                    ByVal Materialbedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal Lieferschein As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_ProjektNr As String) As Integer
            If (ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProjektNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProjektNr,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (AnlageDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(AnlageDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (AdrBaustelle.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(AdrBaustelle.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (AdrKunde.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(AdrKunde.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (KundenSuchName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(KundenSuchName,String)
            End If
            If (AdrBetreiber.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(AdrBetreiber.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (AdrAuftragAnschrift.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(AdrAuftragAnschrift.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (AngebotDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(AngebotDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (AngebotBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(AngebotBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (AuftragDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(AuftragDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AuftragBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(AuftragBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(SchlußrechnungDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(SchlußrechnungBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (SchlußrechnungRechnNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(SchlußrechnungRechnNr,String)
            End If
            If (Abschlagrechnungen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Abschlagrechnungen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Gutschriften.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Gutschriften.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Energieberatung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Energieberatung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Wärmebedarf.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Wärmebedarf.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (HeizflächenAuslegung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(HeizflächenAuslegung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Blankett.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Blankett.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Materialbedarf.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Materialbedarf.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Lieferschein.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Lieferschein.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_ProjektNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProjektNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ProjektNr,String)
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
        Public Overloads Overridable Function Update( _
                    ByVal Bezeichnung As String,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AdrBaustelle As Global.System.Nullable(Of Integer),  _
                    ByVal AdrKunde As Global.System.Nullable(Of Integer),  _
                    ByVal KundenSuchName As String,  _
                    ByVal AdrBetreiber As Global.System.Nullable(Of Integer),  _
                    ByVal AdrAuftragAnschrift As Global.System.Nullable(Of Integer),  _
                    ByVal AngebotDatum As Global.System.Nullable(Of Date),  _
                    ByVal AngebotBetrag As Global.System.Nullable(Of Double),  _
                    ByVal AuftragDatum As Global.System.Nullable(Of Date),  _
                    ByVal AuftragBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungDatum As Global.System.Nullable(Of Date),  _
                    ByVal SchlußrechnungBetrag As Global.System.Nullable(Of Double),  _
                    ByVal SchlußrechnungRechnNr As String,  _
                    ByVal Abschlagrechnungen As Global.System.Nullable(Of Boolean),  _
                    ByVal Gutschriften As Global.System.Nullable(Of Boolean),  _
                    ByVal Energieberatung As Global.System.Nullable(Of Boolean),  _
                    ByVal Wärmebedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal HeizflächenAuslegung As Global.System.Nullable(Of Boolean),  _
                    ByVal Blankett As Global.System.Nullable(Of Boolean),  _
                    ByVal Materialbedarf As Global.System.Nullable(Of Boolean),  _
                    ByVal Lieferschein As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_ProjektNr As String) As Integer
            Return Me.Update(Original_ProjektNr, Bezeichnung, AnlageDatum, AdrBaustelle, AdrKunde, KundenSuchName, AdrBetreiber, AdrAuftragAnschrift, AngebotDatum, AngebotBetrag, AuftragDatum, AuftragBetrag, SchlußrechnungDatum, SchlußrechnungBetrag, SchlußrechnungRechnNr, Abschlagrechnungen, Gutschriften, Energieberatung, Wärmebedarf, HeizflächenAuslegung, Blankett, Materialbedarf, Lieferschein, Original_ProjektNr)
        End Function
    End Class
    
End Namespace
