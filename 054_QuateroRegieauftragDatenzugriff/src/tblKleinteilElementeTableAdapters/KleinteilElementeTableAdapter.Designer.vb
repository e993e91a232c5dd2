Namespace tblKleinteilElementeTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class KleinteilElementeTableAdapter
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
            tableMapping.DataSetTable = "KleinteilElemente"
            tableMapping.ColumnMappings.Add("KopfNummer", "KopfNummer")
            tableMapping.ColumnMappings.Add("LaufendeNummer", "LaufendeNummer")
            tableMapping.ColumnMappings.Add("PositionsNummer", "PositionsNummer")
            tableMapping.ColumnMappings.Add("ISBN", "ISBN")
            tableMapping.ColumnMappings.Add("MatchCode", "MatchCode")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("Bezeichnung", "Bezeichnung")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("Text1", "Text1")
            tableMapping.ColumnMappings.Add("Text2", "Text2")
            tableMapping.ColumnMappings.Add("Text3", "Text3")
            tableMapping.ColumnMappings.Add("Langtext", "Langtext")
            tableMapping.ColumnMappings.Add("Ek", "Ek")
            tableMapping.ColumnMappings.Add("Vk1", "Vk1")
            tableMapping.ColumnMappings.Add("Vk2", "Vk2")
            tableMapping.ColumnMappings.Add("Multi", "Multi")
            tableMapping.ColumnMappings.Add("Rabatt", "Rabatt")
            tableMapping.ColumnMappings.Add("Stueck", "Stueck")
            tableMapping.ColumnMappings.Add("LohnMinuten", "LohnMinuten")
            tableMapping.ColumnMappings.Add("Kennziffer", "Kennziffer")
            tableMapping.ColumnMappings.Add("VonPos", "VonPos")
            tableMapping.ColumnMappings.Add("BisPos", "BisPos")
            tableMapping.ColumnMappings.Add("Paket", "Paket")
            tableMapping.ColumnMappings.Add("Kopieren", "Kopieren")
            tableMapping.ColumnMappings.Add("Gedruckt", "Gedruckt")
            tableMapping.ColumnMappings.Add("Verarbeitet", "Verarbeitet")
            tableMapping.ColumnMappings.Add("Mwst", "Mwst")
            tableMapping.ColumnMappings.Add("MengenEinheit", "MengenEinheit")
            tableMapping.ColumnMappings.Add("ArtikelIdent", "ArtikelIdent")
            tableMapping.ColumnMappings.Add("MultiZuschlag", "MultiZuschlag")
            tableMapping.ColumnMappings.Add("Zähler", "Zähler")
            tableMapping.ColumnMappings.Add("Langtext_Drucken", "Langtext_Drucken")
            tableMapping.ColumnMappings.Add("Lagernummer", "Lagernummer")
            tableMapping.ColumnMappings.Add("AlternativeArtikelNr", "AlternativeArtikelNr")
            tableMapping.ColumnMappings.Add("ArtikelNummer", "ArtikelNummer")
            tableMapping.ColumnMappings.Add("LagerGebucht", "LagerGebucht")
            tableMapping.ColumnMappings.Add("ZuschlGr", "ZuschlGr")
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("PaketMenge", "PaketMenge")
            tableMapping.ColumnMappings.Add("ArtikelZuschlagUnterdrücken", "ArtikelZuschlagUnterdrücken")
            tableMapping.ColumnMappings.Add("Mareon_LeistungsSchlüssel", "Mareon_LeistungsSchlüssel")
            tableMapping.ColumnMappings.Add("Kupferpreis", "Kupferpreis")
            tableMapping.ColumnMappings.Add("Provision", "Provision")
            tableMapping.ColumnMappings.Add("KennungString", "KennungString")
            tableMapping.ColumnMappings.Add("Kennung", "Kennung")
            tableMapping.ColumnMappings.Add("PaketPreis", "PaketPreis")
            tableMapping.ColumnMappings.Add("Para35Anteil", "Para35Anteil")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("Brutto", "Brutto")
            tableMapping.ColumnMappings.Add("TerminLfdNr", "TerminLfdNr")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [KleinteilElemente] WHERE (([KopfNummer] = @Original_KopfNummer) AND "& _ 
                "([LaufendeNummer] = @Original_LaufendeNummer) AND ([Zeitmarke] = @Original_Zeit"& _ 
                "marke))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KopfNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LaufendeNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [KleinteilElemente] ([KopfNummer], [LaufendeNummer], [PositionsNummer"& _ 
                "], [ISBN], [MatchCode], [HKZ], [Bezeichnung], [BestellNummer], [Text1], [Text2],"& _ 
                " [Text3], [Langtext], [Ek], [Vk1], [Vk2], [Multi], [Rabatt], [Stueck], [LohnMinu"& _ 
                "ten], [Kennziffer], [VonPos], [BisPos], [Paket], [Kopieren], [Gedruckt], [Verarb"& _ 
                "eitet], [Mwst], [MengenEinheit], [ArtikelIdent], [MultiZuschlag], [Zähler], [Lan"& _ 
                "gtext_Drucken], [Lagernummer], [AlternativeArtikelNr], [ArtikelNummer], [LagerGe"& _ 
                "bucht], [ZuschlGr], [PaketMenge], [ArtikelZuschlagUnterdrücken], [Mareon_Leistung"& _ 
                "sSchlüssel], [Kupferpreis], [Provision], [KennungString], [Kennung], [PaketPreis"& _ 
                "], [Para35Anteil], [Brutto], [TerminLfdNr]) VALUES (@KopfNummer, @LaufendeNummer"& _ 
                ", @PositionsNummer, @ISBN, @MatchCode, @HKZ, @Bezeichnung, @BestellNummer, @Text"& _ 
                "1, @Text2, @Text3, @Langtext, @Ek, @Vk1, @Vk2, @Multi, @Rabatt, @Stueck, @LohnMi"& _ 
                "nuten, @Kennziffer, @VonPos, @BisPos, @Paket, @Kopieren, @Gedruckt, @Verarbeitet"& _ 
                ", @Mwst, @MengenEinheit, @ArtikelIdent, @MultiZuschlag, @Zähler, @Langtext_Druck"& _ 
                "en, @Lagernummer, @AlternativeArtikelNr, @ArtikelNummer, @LagerGebucht, @ZuschlG"& _ 
                "r, @PaketMenge, @ArtikelZuschlagUnterdrücken, @Mareon_LeistungsSchlüssel, @Kupfe"& _ 
                "rpreis, @Provision, @KennungString, @Kennung, @PaketPreis, @Para35Anteil, @Brutto"& _ 
                ", @TerminLfdNr);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KopfNummer, LaufendeNummer, PositionsNumme"& _ 
                "r, ISBN, MatchCode, HKZ, Bezeichnung, BestellNummer, Text1, Text2, Text3, Langtex"& _ 
                "t, Ek, Vk1, Vk2, Multi, Rabatt, Stueck, LohnMinuten, Kennziffer, VonPos, BisPos,"& _ 
                " Paket, Kopieren, Gedruckt, Verarbeitet, Mwst, MengenEinheit, ArtikelIdent, Multi"& _ 
                "Zuschlag, Zähler, Langtext_Drucken, Lagernummer, AlternativeArtikelNr, ArtikelNu"& _ 
                "mmer, LagerGebucht, ZuschlGr, ID, PaketMenge, ArtikelZuschlagUnterdrücken, Mareon"& _ 
                "_LeistungsSchlüssel, Kupferpreis, Provision, KennungString, Kennung, PaketPreis,"& _ 
                " Para35Anteil, Zeitmarke, Brutto, TerminLfdNr FROM KleinteilElemente WHERE (Kopf"& _ 
                "Nummer = @KopfNummer) AND (LaufendeNummer = @LaufendeNummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LaufendeNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PositionsNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PositionsNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ek", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ek", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vk1", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vk1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vk2", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vk2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Multi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stueck", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Stueck", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennziffer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennziffer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonPos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisPos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BisPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Paket", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Paket", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kopieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kopieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeitet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mwst", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mwst", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MultiZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zähler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zähler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext_Drucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext_Drucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lagernummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lagernummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlternativeArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlternativeArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelZuschlagUnterdrücken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelZuschlagUnterdrücken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mareon_LeistungsSchlüssel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mareon_LeistungsSchlüssel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kupferpreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kupferpreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Provision", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Provision", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KennungString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminLfdNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [KleinteilElemente] SET [KopfNummer] = @KopfNummer, [LaufendeNummer] = @La"& _ 
                "ufendeNummer, [PositionsNummer] = @PositionsNummer, [ISBN] = @ISBN, [MatchCode] "& _ 
                "= @MatchCode, [HKZ] = @HKZ, [Bezeichnung] = @Bezeichnung, [BestellNummer] = @Bes"& _ 
                "tellNummer, [Text1] = @Text1, [Text2] = @Text2, [Text3] = @Text3, [Langtext] = @"& _ 
                "Langtext, [Ek] = @Ek, [Vk1] = @Vk1, [Vk2] = @Vk2, [Multi] = @Multi, [Rabatt] = @"& _ 
                "Rabatt, [Stueck] = @Stueck, [LohnMinuten] = @LohnMinuten, [Kennziffer] = @Kennzi"& _ 
                "ffer, [VonPos] = @VonPos, [BisPos] = @BisPos, [Paket] = @Paket, [Kopieren] = @Ko"& _ 
                "pieren, [Gedruckt] = @Gedruckt, [Verarbeitet] = @Verarbeitet, [Mwst] = @Mwst, [M"& _ 
                "engenEinheit] = @MengenEinheit, [ArtikelIdent] = @ArtikelIdent, [MultiZuschlag] "& _ 
                "= @MultiZuschlag, [Zähler] = @Zähler, [Langtext_Drucken] = @Langtext_Drucken, [L"& _ 
                "agernummer] = @Lagernummer, [AlternativeArtikelNr] = @AlternativeArtikelNr, [Art"& _ 
                "ikelNummer] = @ArtikelNummer, [LagerGebucht] = @LagerGebucht, [ZuschlGr] = @Zusc"& _ 
                "hlGr, [PaketMenge] = @PaketMenge, [ArtikelZuschlagUnterdrücken] = @ArtikelZuschla"& _ 
                "gUnterdrücken, [Mareon_LeistungsSchlüssel] = @Mareon_LeistungsSchlüssel, [Kupferp"& _ 
                "reis] = @Kupferpreis, [Provision] = @Provision, [KennungString] = @KennungString,"& _ 
                " [Kennung] = @Kennung, [PaketPreis] = @PaketPreis, [Para35Anteil] = @Para35Antei"& _ 
                "l, [Brutto] = @Brutto, [TerminLfdNr] = @TerminLfdNr WHERE (([KopfNummer] = @Orig"& _ 
                "inal_KopfNummer) AND ([LaufendeNummer] = @Original_LaufendeNummer) AND ([Zeitmar"& _ 
                "ke] = @Original_Zeitmarke));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT KopfNummer, LaufendeNummer, Posit"& _ 
                "ionsNummer, ISBN, MatchCode, HKZ, Bezeichnung, BestellNummer, Text1, Text2, Text3"& _ 
                ", Langtext, Ek, Vk1, Vk2, Multi, Rabatt, Stueck, LohnMinuten, Kennziffer, VonPos,"& _ 
                " BisPos, Paket, Kopieren, Gedruckt, Verarbeitet, Mwst, MengenEinheit, ArtikelIden"& _ 
                "t, MultiZuschlag, Zähler, Langtext_Drucken, Lagernummer, AlternativeArtikelNr, Ar"& _ 
                "tikelNummer, LagerGebucht, ZuschlGr, ID, PaketMenge, ArtikelZuschlagUnterdrücken"& _ 
                ", Mareon_LeistungsSchlüssel, Kupferpreis, Provision, KennungString, Kennung, Pake"& _ 
                "tPreis, Para35Anteil, Zeitmarke, Brutto, TerminLfdNr FROM KleinteilElemente WHERE"& _ 
                " (KopfNummer = @KopfNummer) AND (LaufendeNummer = @LaufendeNummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LaufendeNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PositionsNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PositionsNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ek", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ek", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vk1", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vk1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vk2", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vk2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Multi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stueck", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Stueck", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennziffer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennziffer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonPos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisPos", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BisPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Paket", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Paket", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kopieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kopieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeitet", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeitet", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mwst", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mwst", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MultiZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MultiZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zähler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zähler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext_Drucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext_Drucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lagernummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lagernummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlternativeArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlternativeArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelZuschlagUnterdrücken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelZuschlagUnterdrücken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mareon_LeistungsSchlüssel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mareon_LeistungsSchlüssel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kupferpreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kupferpreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Provision", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Provision", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KennungString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TerminLfdNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TerminLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KopfNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LaufendeNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(4) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT KopfNummer, LaufendeNummer, PositionsNummer, ISBN, MatchCode, HKZ, Bezeich"& _ 
                "nung, BestellNummer, Text1, Text2, Text3, Langtext, Ek, Vk1, Vk2, Multi, Rabatt,"& _ 
                " Stueck, LohnMinuten, Kennziffer, VonPos, BisPos, Paket, Kopieren, Gedruckt, Ver"& _ 
                "arbeitet, Mwst, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             MengenEinheit, ArtikelIdent, MultiZuschlag,"& _ 
                " Zähler, Langtext_Drucken, Lagernummer, AlternativeArtikelNr, ArtikelNummer, Lag"& _ 
                "erGebucht, ZuschlGr, ID, PaketMenge, ArtikelZuschlagUnterdrücken, Mareon_Leistung"& _ 
                "sSchlüssel, Kupferpreis, Provision, KennungString, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"          "& _ 
                "   Kennung, PaketPreis, Para35Anteil, Zeitmarke, Brutto, TerminLfdNr"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM "& _ 
                "  KleinteilElemente"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AlternativeArtikelNr, ArtikelIdent, ArtikelNummer, ArtikelZuschlagUnterdr"& _ 
                "ücken, BestellNummer, Bezeichnung, BisPos, Brutto, Ek, Gedruckt, HKZ, ID, ISBN, "& _ 
                "Kennung, KennungString, Kennziffer, KopfNummer, Kopieren, Kupferpreis, LagerGebu"& _ 
                "cht, Lagernummer, Langtext, Langtext_Drucken, LaufendeNummer, LohnMinuten, Mare"& _ 
                "on_LeistungsSchlüssel, MatchCode, MengenEinheit, Multi, MultiZuschlag, Mwst, Pake"& _ 
                "t, PaketMenge, PaketPreis, Para35Anteil, PositionsNummer, Provision, Rabatt, Stue"& _ 
                "ck, TerminLfdNr, Text1, Text2, Text3, Verarbeitet, Vk1, Vk2, VonPos, Zeitmarke, Z"& _ 
                "uschlGr, Zähler FROM KleinteilElemente WHERE (KopfNummer = @KopfNummer)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORD"& _ 
                "ER BY LaufendeNummer"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT AlternativeArtikelNr, ArtikelIdent, ArtikelNummer, ArtikelZuschlagUnterdr"& _ 
                "ücken, BestellNummer, Bezeichnung, BisPos, Brutto, Ek, Gedruckt, HKZ, ID, ISBN, "& _ 
                "Kennung, KennungString, Kennziffer, KopfNummer, Kopieren, Kupferpreis, LagerGebu"& _ 
                "cht, Lagernummer, Langtext, Langtext_Drucken, LaufendeNummer, LohnMinuten, Mare"& _ 
                "on_LeistungsSchlüssel, MatchCode, MengenEinheit, Multi, MultiZuschlag, Mwst, Pake"& _ 
                "t, PaketMenge, PaketPreis, Para35Anteil, PositionsNummer, Provision, Rabatt, Stue"& _ 
                "ck, TerminLfdNr, Text1, Text2, Text3, Verarbeitet, Vk1, Vk2, VonPos, Zeitmarke, Z"& _ 
                "uschlGr, Zähler FROM KleinteilElemente WHERE (KopfNummer = @KopfNummer) AND (Laufende"& _ 
                "Nummer BETWEEN @VonLfdNr AND @BisLfdNr)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LaufendeNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT MAX(LaufendeNummer) FROM KleinteilElemente WHERE KopfNummer=@KopfNummer"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT MAX(Zähler) FROM KleinteilElemente WHERE KopfNummer=@KopfNummer"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KopfNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "KopfNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblKleinteilElemente.KleinteilElementeDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblKleinteilElemente.KleinteilElementeDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblKleinteilElemente.KleinteilElementeDataTable = New tblKleinteilElemente.KleinteilElementeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByNummer(ByVal dataTable As tblKleinteilElemente.KleinteilElementeDataTable, ByVal KopfNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(KopfNummer,String)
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
        Public Overloads Overridable Function GetDataByNummer(ByVal KopfNummer As String) As tblKleinteilElemente.KleinteilElementeDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Dim dataTable As tblKleinteilElemente.KleinteilElementeDataTable = New tblKleinteilElemente.KleinteilElementeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByNummer_VonBisLfdNr(ByVal dataTable As tblKleinteilElemente.KleinteilElementeDataTable, ByVal KopfNummer As String, ByVal VonLfdNr As Integer, ByVal BisLfdNr As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonLfdNr,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisLfdNr,Integer)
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
        Public Overloads Overridable Function GetDataByNummer_VonBisLfdNr(ByVal KopfNummer As String, ByVal VonLfdNr As Integer, ByVal BisLfdNr As Integer) As tblKleinteilElemente.KleinteilElementeDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonLfdNr,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisLfdNr,Integer)
            Dim dataTable As tblKleinteilElemente.KleinteilElementeDataTable = New tblKleinteilElemente.KleinteilElementeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblKleinteilElemente.KleinteilElementeDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblKleinteilElemente) As Integer
            Return Me.Adapter.Update(dataSet, "KleinteilElemente")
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
        Public Overloads Overridable Function Delete(ByVal Original_KopfNummer As String, ByVal Original_LaufendeNummer As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            If (Original_KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KopfNummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_KopfNummer,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_LaufendeNummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Zeitmarke,Byte())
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer, ByVal PositionsNummer As String, ByVal ISBN As String, ByVal MatchCode As String, ByVal HKZ As String, ByVal Bezeichnung As String, ByVal BestellNummer As String, ByVal Text1 As String, ByVal Text2 As String, ByVal Text3 As String, ByVal Langtext As String, ByVal Ek As Global.System.Nullable(Of Double), ByVal Vk1 As Global.System.Nullable(Of Double), ByVal Vk2 As Global.System.Nullable(Of Double), ByVal Multi As Global.System.Nullable(Of Double), ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Stueck As Global.System.Nullable(Of Double), ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal Kennziffer As String, ByVal VonPos As Global.System.Nullable(Of Integer), ByVal BisPos As Global.System.Nullable(Of Integer), ByVal Paket As String, ByVal Kopieren As Boolean, ByVal Gedruckt As Boolean, ByVal Verarbeitet As Boolean, ByVal Mwst As String, ByVal MengenEinheit As String, ByVal ArtikelIdent As Global.System.Nullable(Of Integer), ByVal MultiZuschlag As Global.System.Nullable(Of Double), ByVal Zähler As Global.System.Nullable(Of Integer), ByVal Langtext_Drucken As Boolean, ByVal Lagernummer As Global.System.Nullable(Of Integer), ByVal AlternativeArtikelNr As String, ByVal ArtikelNummer As String, ByVal LagerGebucht As Boolean, ByVal ZuschlGr As String, ByVal PaketMenge As Global.System.Nullable(Of Double), ByVal ArtikelZuschlagUnterdrücken As Boolean, ByVal Mareon_LeistungsSchlüssel As String, ByVal Kupferpreis As Global.System.Nullable(Of Double), ByVal Provision As Boolean, ByVal KennungString As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal PaketPreis As Global.System.Nullable(Of Double), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal Brutto As Global.System.Nullable(Of Double), ByVal TerminLfdNr As String) As Integer
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LaufendeNummer,Integer)
            If (PositionsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(PositionsNummer,String)
            End If
            If (ISBN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(ISBN,String)
            End If
            If (MatchCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(MatchCode,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(HKZ,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Bezeichnung,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(BestellNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Text3,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Langtext,String)
            End If
            If (Ek.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Ek.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Vk1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Vk1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Vk2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Vk2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Multi.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Multi.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Stueck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Stueck.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Kennziffer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Kennziffer,String)
            End If
            If (VonPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(VonPos.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (BisPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(BisPos.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Paket Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Paket,String)
            End If
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(Kopieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(Verarbeitet,Boolean)
            If (Mwst Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Mwst,String)
            End If
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(MengenEinheit,String)
            End If
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (MultiZuschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(MultiZuschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Zähler.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Zähler.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(Langtext_Drucken,Boolean)
            If (Lagernummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Lagernummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(AlternativeArtikelNr,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(ArtikelNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(LagerGebucht,Boolean)
            If (ZuschlGr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(ZuschlGr,String)
            End If
            If (PaketMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(PaketMenge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(ArtikelZuschlagUnterdrücken,Boolean)
            If (Mareon_LeistungsSchlüssel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Mareon_LeistungsSchlüssel,String)
            End If
            If (Kupferpreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Kupferpreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(Provision,Boolean)
            If (KennungString Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(KennungString,String)
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Kennung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (PaketPreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(PaketPreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Brutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Brutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (TerminLfdNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(TerminLfdNr,String)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer, ByVal PositionsNummer As String, ByVal ISBN As String, ByVal MatchCode As String, ByVal HKZ As String, ByVal Bezeichnung As String, ByVal BestellNummer As String, ByVal Text1 As String, ByVal Text2 As String, ByVal Text3 As String, ByVal Langtext As String, ByVal Ek As Global.System.Nullable(Of Double), ByVal Vk1 As Global.System.Nullable(Of Double), ByVal Vk2 As Global.System.Nullable(Of Double), ByVal Multi As Global.System.Nullable(Of Double), ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Stueck As Global.System.Nullable(Of Double), ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal Kennziffer As String, ByVal VonPos As Global.System.Nullable(Of Integer), ByVal BisPos As Global.System.Nullable(Of Integer), ByVal Paket As String, ByVal Kopieren As Boolean, ByVal Gedruckt As Boolean, ByVal Verarbeitet As Boolean, ByVal Mwst As String, ByVal MengenEinheit As String, ByVal ArtikelIdent As Global.System.Nullable(Of Integer), ByVal MultiZuschlag As Global.System.Nullable(Of Double), ByVal Zähler As Global.System.Nullable(Of Integer), ByVal Langtext_Drucken As Boolean, ByVal Lagernummer As Global.System.Nullable(Of Integer), ByVal AlternativeArtikelNr As String, ByVal ArtikelNummer As String, ByVal LagerGebucht As Boolean, ByVal ZuschlGr As String, ByVal PaketMenge As Global.System.Nullable(Of Double), ByVal ArtikelZuschlagUnterdrücken As Boolean, ByVal Mareon_LeistungsSchlüssel As String, ByVal Kupferpreis As Global.System.Nullable(Of Double), ByVal Provision As Boolean, ByVal KennungString As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal PaketPreis As Global.System.Nullable(Of Double), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal Brutto As Global.System.Nullable(Of Double), ByVal TerminLfdNr As String, ByVal Original_KopfNummer As String, ByVal Original_LaufendeNummer As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LaufendeNummer,Integer)
            If (PositionsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(PositionsNummer,String)
            End If
            If (ISBN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ISBN,String)
            End If
            If (MatchCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(MatchCode,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(HKZ,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Bezeichnung,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(BestellNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Text3,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Langtext,String)
            End If
            If (Ek.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Ek.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Vk1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Vk1.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Vk2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Vk2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Multi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Multi.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Stueck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Stueck.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Kennziffer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Kennziffer,String)
            End If
            If (VonPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(VonPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (BisPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BisPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Paket Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Paket,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Kopieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Verarbeitet,Boolean)
            If (Mwst Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Mwst,String)
            End If
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(MengenEinheit,String)
            End If
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (MultiZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(MultiZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Zähler.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Zähler.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Langtext_Drucken,Boolean)
            If (Lagernummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Lagernummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(AlternativeArtikelNr,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ArtikelNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(LagerGebucht,Boolean)
            If (ZuschlGr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(ZuschlGr,String)
            End If
            If (PaketMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(PaketMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(ArtikelZuschlagUnterdrücken,Boolean)
            If (Mareon_LeistungsSchlüssel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Mareon_LeistungsSchlüssel,String)
            End If
            If (Kupferpreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Kupferpreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Provision,Boolean)
            If (KennungString Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(KennungString,String)
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Kennung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (PaketPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(PaketPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (TerminLfdNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(TerminLfdNr,String)
            End If
            If (Original_KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KopfNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_KopfNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_LaufendeNummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_Zeitmarke,Byte())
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal PositionsNummer As String, ByVal ISBN As String, ByVal MatchCode As String, ByVal HKZ As String, ByVal Bezeichnung As String, ByVal BestellNummer As String, ByVal Text1 As String, ByVal Text2 As String, ByVal Text3 As String, ByVal Langtext As String, ByVal Ek As Global.System.Nullable(Of Double), ByVal Vk1 As Global.System.Nullable(Of Double), ByVal Vk2 As Global.System.Nullable(Of Double), ByVal Multi As Global.System.Nullable(Of Double), ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Stueck As Global.System.Nullable(Of Double), ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal Kennziffer As String, ByVal VonPos As Global.System.Nullable(Of Integer), ByVal BisPos As Global.System.Nullable(Of Integer), ByVal Paket As String, ByVal Kopieren As Boolean, ByVal Gedruckt As Boolean, ByVal Verarbeitet As Boolean, ByVal Mwst As String, ByVal MengenEinheit As String, ByVal ArtikelIdent As Global.System.Nullable(Of Integer), ByVal MultiZuschlag As Global.System.Nullable(Of Double), ByVal Zähler As Global.System.Nullable(Of Integer), ByVal Langtext_Drucken As Boolean, ByVal Lagernummer As Global.System.Nullable(Of Integer), ByVal AlternativeArtikelNr As String, ByVal ArtikelNummer As String, ByVal LagerGebucht As Boolean, ByVal ZuschlGr As String, ByVal PaketMenge As Global.System.Nullable(Of Double), ByVal ArtikelZuschlagUnterdrücken As Boolean, ByVal Mareon_LeistungsSchlüssel As String, ByVal Kupferpreis As Global.System.Nullable(Of Double), ByVal Provision As Boolean, ByVal KennungString As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal PaketPreis As Global.System.Nullable(Of Double), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal Brutto As Global.System.Nullable(Of Double), ByVal TerminLfdNr As String, ByVal Original_KopfNummer As String, ByVal Original_LaufendeNummer As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            Return Me.Update(Original_KopfNummer, Original_LaufendeNummer, PositionsNummer, ISBN, MatchCode, HKZ, Bezeichnung, BestellNummer, Text1, Text2, Text3, Langtext, Ek, Vk1, Vk2, Multi, Rabatt, Stueck, LohnMinuten, Kennziffer, VonPos, BisPos, Paket, Kopieren, Gedruckt, Verarbeitet, Mwst, MengenEinheit, ArtikelIdent, MultiZuschlag, Zähler, Langtext_Drucken, Lagernummer, AlternativeArtikelNr, ArtikelNummer, LagerGebucht, ZuschlGr, PaketMenge, ArtikelZuschlagUnterdrücken, Mareon_LeistungsSchlüssel, Kupferpreis, Provision, KennungString, Kennung, PaketPreis, Para35Anteil, Brutto, TerminLfdNr, Original_KopfNummer, Original_LaufendeNummer, Original_Zeitmarke)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function MaxVorgangLaufendeNummer(ByVal KopfNummer As String) As Object
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(3)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                command.Parameters(0).Value = CType(KopfNummer,String)
            End If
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
            If ((returnValue Is Nothing)  _
                        OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return CType(returnValue,Object)
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function MaxVorgangLfdZaehler(ByVal KopfNummer As String) As Global.System.Nullable(Of Integer)
            Dim returnValue As Global.System.Nullable(Of Integer)
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(4)
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                command.Parameters(0).Value = CType(KopfNummer,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue1 As Object
            Try
                returnValue1 = command.ExecuteScalar
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            If ((returnValue1 Is Nothing)  _
                        OrElse (returnValue1.GetType Is GetType(Global.System.DBNull))) Then
                returnValue = New Global.System.Nullable(Of Integer)()
            Else
                returnValue = New Global.System.Nullable(Of Integer)(CInt(returnValue1))
            End If
            Return returnValue
        End Function
    End Class
    
End Namespace
