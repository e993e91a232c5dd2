Namespace tblHeizungslabel_DetailsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Heizungslabel_DetailsTableAdapter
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
            tableMapping.DataSetTable = "Heizungslabel_Details"
            tableMapping.ColumnMappings.Add("HeizungslabelID", "HeizungslabelID")
            tableMapping.ColumnMappings.Add("Richtung", "Richtung")
            tableMapping.ColumnMappings.Add("LfdNrInHeizungslabel", "LfdNrInHeizungslabel")
            tableMapping.ColumnMappings.Add("SortID", "SortID")
            tableMapping.ColumnMappings.Add("HStufe", "HStufe")
            tableMapping.ColumnMappings.Add("FormatID", "FormatID")
            tableMapping.ColumnMappings.Add("PosReferenznummer", "PosReferenznummer")
            tableMapping.ColumnMappings.Add("UnterPosReferenznummer", "UnterPosReferenznummer")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("OZ", "OZ")
            tableMapping.ColumnMappings.Add("Einheit", "Einheit")
            tableMapping.ColumnMappings.Add("AnzeigeMenge", "AnzeigeMenge")
            tableMapping.ColumnMappings.Add("Menge", "Menge")
            tableMapping.ColumnMappings.Add("Langtext", "Langtext")
            tableMapping.ColumnMappings.Add("Kurztext", "Kurztext")
            tableMapping.ColumnMappings.Add("HaendlerPositionsNr", "HaendlerPositionsNr")
            tableMapping.ColumnMappings.Add("HaendlerUnterPositionsNr", "HaendlerUnterPositionsNr")
            tableMapping.ColumnMappings.Add("Produkttyp", "Produkttyp")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("LieferantenID", "LieferantenID")
            tableMapping.ColumnMappings.Add("GTIN", "GTIN")
            tableMapping.ColumnMappings.Add("Produktnummer", "Produktnummer")
            tableMapping.ColumnMappings.Add("Fehlercode", "Fehlercode")
            tableMapping.ColumnMappings.Add("Fehlertext", "Fehlertext")
            tableMapping.ColumnMappings.Add("waehlbar", "waehlbar")
            tableMapping.ColumnMappings.Add("gewaehlt", "gewaehlt")
            tableMapping.ColumnMappings.Add("IsPaketAnfang", "IsPaketAnfang")
            tableMapping.ColumnMappings.Add("IsPaketEnde", "IsPaketEnde")
            tableMapping.ColumnMappings.Add("IsPaketPos", "IsPaketPos")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Heizungslabel_Details] WHERE (([HeizungslabelID] = @Original_H"& _ 
                "eizungslabelID) AND ([Richtung] = @Original_Richtung) AND ([LfdNrInHeizungslabel]"& _ 
                " = @Original_LfdNrInHeizungslabel) AND ([SortID] = @Original_SortID) AND ((@IsNu"& _ 
                "ll_HStufe = 1 AND [HStufe] IS NULL) OR ([HStufe] = @Original_HStufe)) AND ([Forma"& _ 
                "tID] = @Original_FormatID) AND ([PosReferenznummer] = @Original_PosReferenznummer"& _ 
                ") AND ([UnterPosReferenznummer] = @Original_UnterPosReferenznummer) AND ((@IsNul"& _ 
                "l_HKZ = 1 AND [HKZ] IS NULL) OR ([HKZ] = @Original_HKZ)) AND ((@IsNull_BestellNu"& _ 
                "mmer = 1 AND [BestellNummer] IS NULL) OR ([BestellNummer] = @Original_BestellNum"& _ 
                "mer)) AND ((@IsNull_OZ = 1 AND [OZ] IS NULL) OR ([OZ] = @Original_OZ)) AND ((@Is"& _ 
                "Null_Einheit = 1 AND [Einheit] IS NULL) OR ([Einheit] = @Original_Einheit)) AND "& _ 
                "((@IsNull_AnzeigeMenge = 1 AND [AnzeigeMenge] IS NULL) OR ([AnzeigeMenge] = @Ori"& _ 
                "ginal_AnzeigeMenge)) AND ((@IsNull_Menge = 1 AND [Menge] IS NULL) OR ([Menge] = "& _ 
                "@Original_Menge)) AND ((@IsNull_HaendlerPositionsNr = 1 AND [HaendlerPositionsNr"& _ 
                "] IS NULL) OR ([HaendlerPositionsNr] = @Original_HaendlerPositionsNr)) AND ((@Is"& _ 
                "Null_HaendlerUnterPositionsNr = 1 AND [HaendlerUnterPositionsNr] IS NULL) OR ([H"& _ 
                "aendlerUnterPositionsNr] = @Original_HaendlerUnterPositionsNr)) AND ([Produkttyp"& _ 
                "] = @Original_Produkttyp) AND ([Status] = @Original_Status) AND ((@IsNull_Liefera"& _ 
                "ntenID = 1 AND [LieferantenID] IS NULL) OR ([LieferantenID] = @Original_Lieferant"& _ 
                "enID)) AND ((@IsNull_GTIN = 1 AND [GTIN] IS NULL) OR ([GTIN] = @Original_GTIN)) "& _ 
                "AND ((@IsNull_Produktnummer = 1 AND [Produktnummer] IS NULL) OR ([Produktnummer]"& _ 
                " = @Original_Produktnummer)) AND ((@IsNull_Fehlercode = 1 AND [Fehlercode] IS NU"& _ 
                "LL) OR ([Fehlercode] = @Original_Fehlercode)) AND ([waehlbar] = @Original_waehlb"& _ 
                "ar) AND ([gewaehlt] = @Original_gewaehlt) AND ([IsPaketAnfang] = @Original_IsPak"& _ 
                "etAnfang) AND ([IsPaketEnde] = @Original_IsPaketEnde) AND ([IsPaketPos] = @Origin"& _ 
                "al_IsPaketPos))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNrInHeizungslabel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInHeizungslabel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HStufe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestellNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Einheit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzeigeMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Menge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Produkttyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produkttyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LieferantenID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferantenID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GTIN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GTIN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Produktnummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Produktnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Heizungslabel_Details] ([HeizungslabelID], [Richtung], [LfdNr"& _ 
                "InHeizungslabel], [SortID], [HStufe], [FormatID], [PosReferenznummer], [UnterPos"& _ 
                "Referenznummer], [HKZ], [BestellNummer], [OZ], [Einheit], [AnzeigeMenge], [Menge"& _ 
                "], [Langtext], [Kurztext], [HaendlerPositionsNr], [HaendlerUnterPositionsNr], [P"& _ 
                "rodukttyp], [Status], [LieferantenID], [GTIN], [Produktnummer], [Fehlercode], [F"& _ 
                "ehlertext], [waehlbar], [gewaehlt], [IsPaketAnfang], [IsPaketEnde], [IsPaketPos]"& _ 
                ") VALUES (@HeizungslabelID, @Richtung, @LfdNrInHeizungslabel, @SortID, @HStufe, @"& _ 
                "FormatID, @PosReferenznummer, @UnterPosReferenznummer, @HKZ, @BestellNummer, @OZ"& _ 
                ", @Einheit, @AnzeigeMenge, @Menge, @Langtext, @Kurztext, @HaendlerPositionsNr, @"& _ 
                "HaendlerUnterPositionsNr, @Produkttyp, @Status, @LieferantenID, @GTIN, @Produktn"& _ 
                "ummer, @Fehlercode, @Fehlertext, @waehlbar, @gewaehlt, @IsPaketAnfang, @IsPaketEn"& _ 
                "de, @IsPaketPos);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT HeizungslabelID, Richtung, Lfd"& _ 
                "NrInHeizungslabel, SortID, HStufe, FormatID, PosReferenznummer, UnterPosReferenz"& _ 
                "nummer, HKZ, BestellNummer, OZ, Einheit, AnzeigeMenge, Menge, Langtext, Kurztext"& _ 
                ", HaendlerPositionsNr, HaendlerUnterPositionsNr, Produkttyp, Status, LieferantenI"& _ 
                "D, GTIN, Produktnummer, Fehlercode, Fehlertext, waehlbar, gewaehlt, IsPaketAnfang"& _ 
                ", IsPaketEnde, IsPaketPos FROM Heizungslabel_Details WHERE (HeizungslabelID = @He"& _ 
                "izungslabelID) AND (LfdNrInHeizungslabel = @LfdNrInHeizungslabel) AND (Richtung ="& _ 
                " @Richtung)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrInHeizungslabel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInHeizungslabel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurztext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurztext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Produkttyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produkttyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferantenID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GTIN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Produktnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlertext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlertext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Heizungslabel_Details] SET [HeizungslabelID] = @HeizungslabelID, ["& _ 
                "Richtung] = @Richtung, [LfdNrInHeizungslabel] = @LfdNrInHeizungslabel, [SortID] "& _ 
                "= @SortID, [HStufe] = @HStufe, [FormatID] = @FormatID, [PosReferenznummer] = @Po"& _ 
                "sReferenznummer, [UnterPosReferenznummer] = @UnterPosReferenznummer, [HKZ] = @HK"& _ 
                "Z, [BestellNummer] = @BestellNummer, [OZ] = @OZ, [Einheit] = @Einheit, [AnzeigeM"& _ 
                "enge] = @AnzeigeMenge, [Menge] = @Menge, [Langtext] = @Langtext, [Kurztext] = @K"& _ 
                "urztext, [HaendlerPositionsNr] = @HaendlerPositionsNr, [HaendlerUnterPositionsNr]"& _ 
                " = @HaendlerUnterPositionsNr, [Produkttyp] = @Produkttyp, [Status] = @Status, [Li"& _ 
                "eferantenID] = @LieferantenID, [GTIN] = @GTIN, [Produktnummer] = @Produktnummer,"& _ 
                " [Fehlercode] = @Fehlercode, [Fehlertext] = @Fehlertext, [waehlbar] = @waehlbar, "& _ 
                "[gewaehlt] = @gewaehlt, [IsPaketAnfang] = @IsPaketAnfang, [IsPaketEnde] = @IsPake"& _ 
                "tEnde, [IsPaketPos] = @IsPaketPos WHERE (([HeizungslabelID] = @Original_Heizungsl"& _ 
                "abelID) AND ([Richtung] = @Original_Richtung) AND ([LfdNrInHeizungslabel] = @Orig"& _ 
                "inal_LfdNrInHeizungslabel) AND ([SortID] = @Original_SortID) AND ((@IsNull_HStufe"& _ 
                " = 1 AND [HStufe] IS NULL) OR ([HStufe] = @Original_HStufe)) AND ([FormatID] = @O"& _ 
                "riginal_FormatID) AND ([PosReferenznummer] = @Original_PosReferenznummer) AND (["& _ 
                "UnterPosReferenznummer] = @Original_UnterPosReferenznummer) AND ((@IsNull_HKZ = "& _ 
                "1 AND [HKZ] IS NULL) OR ([HKZ] = @Original_HKZ)) AND ((@IsNull_BestellNummer = 1"& _ 
                " AND [BestellNummer] IS NULL) OR ([BestellNummer] = @Original_BestellNummer)) AN"& _ 
                "D ((@IsNull_OZ = 1 AND [OZ] IS NULL) OR ([OZ] = @Original_OZ)) AND ((@IsNull_Ein"& _ 
                "heit = 1 AND [Einheit] IS NULL) OR ([Einheit] = @Original_Einheit)) AND ((@IsNul"& _ 
                "l_AnzeigeMenge = 1 AND [AnzeigeMenge] IS NULL) OR ([AnzeigeMenge] = @Original_Anz"& _ 
                "eigeMenge)) AND ((@IsNull_Menge = 1 AND [Menge] IS NULL) OR ([Menge] = @Original"& _ 
                "_Menge)) AND ((@IsNull_HaendlerPositionsNr = 1 AND [HaendlerPositionsNr] IS NULL"& _ 
                ") OR ([HaendlerPositionsNr] = @Original_HaendlerPositionsNr)) AND ((@IsNull_Haen"& _ 
                "dlerUnterPositionsNr = 1 AND [HaendlerUnterPositionsNr] IS NULL) OR ([HaendlerUn"& _ 
                "terPositionsNr] = @Original_HaendlerUnterPositionsNr)) AND ([Produkttyp] = @Orig"& _ 
                "inal_Produkttyp) AND ([Status] = @Original_Status) AND ((@IsNull_LieferantenID ="& _ 
                " 1 AND [LieferantenID] IS NULL) OR ([LieferantenID] = @Original_LieferantenID)) "& _ 
                "AND ((@IsNull_GTIN = 1 AND [GTIN] IS NULL) OR ([GTIN] = @Original_GTIN)) AND ((@"& _ 
                "IsNull_Produktnummer = 1 AND [Produktnummer] IS NULL) OR ([Produktnummer] = @Orig"& _ 
                "inal_Produktnummer)) AND ((@IsNull_Fehlercode = 1 AND [Fehlercode] IS NULL) OR (["& _ 
                "Fehlercode] = @Original_Fehlercode)) AND ([waehlbar] = @Original_waehlbar) AND (["& _ 
                "gewaehlt] = @Original_gewaehlt) AND ([IsPaketAnfang] = @Original_IsPaketAnfang) A"& _ 
                "ND ([IsPaketEnde] = @Original_IsPaketEnde) AND ([IsPaketPos] = @Original_IsPaket"& _ 
                "Pos));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT HeizungslabelID, Richtung, LfdNrInHeizungsl"& _ 
                "abel, SortID, HStufe, FormatID, PosReferenznummer, UnterPosReferenznummer, HKZ, "& _ 
                "BestellNummer, OZ, Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, HaendlerPos"& _ 
                "itionsNr, HaendlerUnterPositionsNr, Produkttyp, Status, LieferantenID, GTIN, Prod"& _ 
                "uktnummer, Fehlercode, Fehlertext, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde"& _ 
                ", IsPaketPos FROM Heizungslabel_Details WHERE (HeizungslabelID = @HeizungslabelI"& _ 
                "D) AND (LfdNrInHeizungslabel = @LfdNrInHeizungslabel) AND (Richtung = @Richtung)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrInHeizungslabel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInHeizungslabel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurztext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurztext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Produkttyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produkttyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferantenID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GTIN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Produktnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fehlertext", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlertext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HeizungslabelID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Richtung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNrInHeizungslabel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrInHeizungslabel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HStufe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HStufe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HStufe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FormatID", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormatID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterPosReferenznummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterPosReferenznummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestellNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Einheit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzeigeMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzeigeMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzeigeMenge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Menge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HaendlerUnterPositionsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HaendlerUnterPositionsNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Produkttyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produkttyp", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LieferantenID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferantenID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferantenID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GTIN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GTIN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GTIN", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Produktnummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Produktnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Produktnummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Fehlercode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fehlercode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_waehlbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "waehlbar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_gewaehlt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "gewaehlt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketAnfang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketAnfang", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketEnde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketEnde", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT HeizungslabelID, Richtung, LfdNrInHeizungslabel, SortID, HStufe, FormatID, "& _ 
                "PosReferenznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Einheit, Anze"& _ 
                "igeMenge, Menge, Langtext, Kurztext, HaendlerPositionsNr, HaendlerUnterPositions"& _ 
                "Nr, Produkttyp, Status, LieferantenID, GTIN, Produktnummer, Fehlercode, Fehlertex"& _ 
                "t, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos FROM dbo.Heizungsl"& _ 
                "abel_Details"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT HeizungslabelID, Richtung, LfdNrInHeizungslabel, SortID, HStufe, FormatID, "& _ 
                "PosReferenznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Einheit, Anze"& _ 
                "igeMenge, Menge, Langtext, Kurztext, HaendlerPositionsNr, HaendlerUnterPositions"& _ 
                "Nr, Produkttyp, Status, LieferantenID, GTIN, Produktnummer, Fehlercode, Fehlertex"& _ 
                "t, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos FROM dbo.Heizungsl"& _ 
                "abel_Details WHERE HeizungslabelID=@HeizungslabelID AND Richtung=@Richtung"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HeizungslabelID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HeizungslabelID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Richtung", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Richtung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable = New tblHeizungslabel_Details.Heizungslabel_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByHeizungslabelID_Richtung(ByVal dataTable As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable, ByVal HeizungslabelID As Integer, ByVal Richtung As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Richtung,String)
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
        Public Overloads Overridable Function GetDataByHeizungslabelID_Richtung(ByVal HeizungslabelID As Integer, ByVal Richtung As String) As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Dim dataTable As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable = New tblHeizungslabel_Details.Heizungslabel_DetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblHeizungslabel_Details) As Integer
            Return Me.Adapter.Update(dataSet, "Heizungslabel_Details")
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
        Public Overloads Overridable Function Delete(ByVal Original_HeizungslabelID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInHeizungslabel As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Produkttyp As Byte, ByVal Original_Status As Byte, ByVal Original_LieferantenID As String, ByVal Original_GTIN As String, ByVal Original_Produktnummer As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_HeizungslabelID,Integer)
            If (Original_Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Richtung")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Richtung,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LfdNrInHeizungslabel,Integer)
            If (Original_SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SortID")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SortID,String)
            End If
            If (Original_HStufe.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_HStufe.Value,Short)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_FormatID,Short)
            If (Original_PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PosReferenznummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_PosReferenznummer,String)
            End If
            If (Original_UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UnterPosReferenznummer")
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_UnterPosReferenznummer,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_HKZ,String)
            End If
            If (Original_BestellNummer Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_BestellNummer,String)
            End If
            If (Original_OZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_OZ,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_Einheit,String)
            End If
            If (Original_AnzeigeMenge.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_Menge.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Menge.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Original_HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_HaendlerPositionsNr,String)
            End If
            If (Original_HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_HaendlerUnterPositionsNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_Produkttyp,Byte)
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(Original_Status,Byte)
            If (Original_LieferantenID Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(Original_LieferantenID,String)
            End If
            If (Original_GTIN Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(Original_GTIN,String)
            End If
            If (Original_Produktnummer Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(Original_Produktnummer,String)
            End If
            If (Original_Fehlercode.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(Original_Fehlercode.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_waehlbar,Boolean)
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(Original_gewaehlt,Boolean)
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.DeleteCommand.Parameters(38).Value = CType(Original_IsPaketEnde,Boolean)
            Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_IsPaketPos,Boolean)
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
        Public Overloads Overridable Function Insert(ByVal HeizungslabelID As Integer, ByVal Richtung As String, ByVal LfdNrInHeizungslabel As Integer, ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Produkttyp As Byte, ByVal Status As Byte, ByVal LieferantenID As String, ByVal GTIN As String, ByVal Produktnummer As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdNrInHeizungslabel,Integer)
            If (SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SortID")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(SortID,String)
            End If
            If (HStufe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(HStufe.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(FormatID,Short)
            If (PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PosReferenznummer")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PosReferenznummer,String)
            End If
            If (UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UnterPosReferenznummer")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(UnterPosReferenznummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(HKZ,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(BestellNummer,String)
            End If
            If (OZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(OZ,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Einheit,String)
            End If
            If (AnzeigeMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Langtext,String)
            End If
            If (Kurztext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Kurztext,String)
            End If
            If (HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(HaendlerPositionsNr,String)
            End If
            If (HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(HaendlerUnterPositionsNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(Produkttyp,Byte)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(Status,Byte)
            If (LieferantenID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(LieferantenID,String)
            End If
            If (GTIN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(GTIN,String)
            End If
            If (Produktnummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Produktnummer,String)
            End If
            If (Fehlercode.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Fehlercode.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Fehlertext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Fehlertext,String)
            End If
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(waehlbar,Boolean)
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(gewaehlt,Boolean)
            Me.Adapter.InsertCommand.Parameters(27).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(IsPaketEnde,Boolean)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(IsPaketPos,Boolean)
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
        Public Overloads Overridable Function Update(ByVal HeizungslabelID As Integer, ByVal Richtung As String, ByVal LfdNrInHeizungslabel As Integer, ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Produkttyp As Byte, ByVal Status As Byte, ByVal LieferantenID As String, ByVal GTIN As String, ByVal Produktnummer As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean, ByVal Original_HeizungslabelID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInHeizungslabel As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Produkttyp As Byte, ByVal Original_Status As Byte, ByVal Original_LieferantenID As String, ByVal Original_GTIN As String, ByVal Original_Produktnummer As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(HeizungslabelID,Integer)
            If (Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Richtung")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Richtung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LfdNrInHeizungslabel,Integer)
            If (SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SortID")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SortID,String)
            End If
            If (HStufe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(HStufe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(FormatID,Short)
            If (PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PosReferenznummer,String)
            End If
            If (UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("UnterPosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(UnterPosReferenznummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(HKZ,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(BestellNummer,String)
            End If
            If (OZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(OZ,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Einheit,String)
            End If
            If (AnzeigeMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Langtext,String)
            End If
            If (Kurztext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Kurztext,String)
            End If
            If (HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(HaendlerPositionsNr,String)
            End If
            If (HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(HaendlerUnterPositionsNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Produkttyp,Byte)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Status,Byte)
            If (LieferantenID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(LieferantenID,String)
            End If
            If (GTIN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(GTIN,String)
            End If
            If (Produktnummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Produktnummer,String)
            End If
            If (Fehlercode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Fehlercode.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Fehlertext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Fehlertext,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(waehlbar,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(gewaehlt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(IsPaketEnde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(IsPaketPos,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_HeizungslabelID,Integer)
            If (Original_Richtung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Richtung")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Richtung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_LfdNrInHeizungslabel,Integer)
            If (Original_SortID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SortID")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_SortID,String)
            End If
            If (Original_HStufe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_HStufe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_FormatID,Short)
            If (Original_PosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_PosReferenznummer,String)
            End If
            If (Original_UnterPosReferenznummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_UnterPosReferenznummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_UnterPosReferenznummer,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_HKZ,String)
            End If
            If (Original_BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_BestellNummer,String)
            End If
            If (Original_OZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_OZ,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_Einheit,String)
            End If
            If (Original_AnzeigeMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_AnzeigeMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_HaendlerPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_HaendlerPositionsNr,String)
            End If
            If (Original_HaendlerUnterPositionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_HaendlerUnterPositionsNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_Produkttyp,Byte)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_Status,Byte)
            If (Original_LieferantenID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_LieferantenID,String)
            End If
            If (Original_GTIN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_GTIN,String)
            End If
            If (Original_Produktnummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_Produktnummer,String)
            End If
            If (Original_Fehlercode.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_Fehlercode.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_waehlbar,Boolean)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_gewaehlt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_IsPaketAnfang,Boolean)
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_IsPaketEnde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_IsPaketPos,Boolean)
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
        Public Overloads Overridable Function Update(ByVal SortID As String, ByVal HStufe As Global.System.Nullable(Of Short), ByVal FormatID As Short, ByVal PosReferenznummer As String, ByVal UnterPosReferenznummer As String, ByVal HKZ As String, ByVal BestellNummer As String, ByVal OZ As String, ByVal Einheit As String, ByVal AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Menge As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal Kurztext As String, ByVal HaendlerPositionsNr As String, ByVal HaendlerUnterPositionsNr As String, ByVal Produkttyp As Byte, ByVal Status As Byte, ByVal LieferantenID As String, ByVal GTIN As String, ByVal Produktnummer As String, ByVal Fehlercode As Global.System.Nullable(Of Integer), ByVal Fehlertext As String, ByVal waehlbar As Boolean, ByVal gewaehlt As Boolean, ByVal IsPaketAnfang As Boolean, ByVal IsPaketEnde As Boolean, ByVal IsPaketPos As Boolean, ByVal Original_HeizungslabelID As Integer, ByVal Original_Richtung As String, ByVal Original_LfdNrInHeizungslabel As Integer, ByVal Original_SortID As String, ByVal Original_HStufe As Global.System.Nullable(Of Short), ByVal Original_FormatID As Short, ByVal Original_PosReferenznummer As String, ByVal Original_UnterPosReferenznummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_OZ As String, ByVal Original_Einheit As String, ByVal Original_AnzeigeMenge As Global.System.Nullable(Of Double), ByVal Original_Menge As Global.System.Nullable(Of Double), ByVal Original_HaendlerPositionsNr As String, ByVal Original_HaendlerUnterPositionsNr As String, ByVal Original_Produkttyp As Byte, ByVal Original_Status As Byte, ByVal Original_LieferantenID As String, ByVal Original_GTIN As String, ByVal Original_Produktnummer As String, ByVal Original_Fehlercode As Global.System.Nullable(Of Integer), ByVal Original_waehlbar As Boolean, ByVal Original_gewaehlt As Boolean, ByVal Original_IsPaketAnfang As Boolean, ByVal Original_IsPaketEnde As Boolean, ByVal Original_IsPaketPos As Boolean) As Integer
            Return Me.Update(Original_HeizungslabelID, Original_Richtung, Original_LfdNrInHeizungslabel, SortID, HStufe, FormatID, PosReferenznummer, UnterPosReferenznummer, HKZ, BestellNummer, OZ, Einheit, AnzeigeMenge, Menge, Langtext, Kurztext, HaendlerPositionsNr, HaendlerUnterPositionsNr, Produkttyp, Status, LieferantenID, GTIN, Produktnummer, Fehlercode, Fehlertext, waehlbar, gewaehlt, IsPaketAnfang, IsPaketEnde, IsPaketPos, Original_HeizungslabelID, Original_Richtung, Original_LfdNrInHeizungslabel, Original_SortID, Original_HStufe, Original_FormatID, Original_PosReferenznummer, Original_UnterPosReferenznummer, Original_HKZ, Original_BestellNummer, Original_OZ, Original_Einheit, Original_AnzeigeMenge, Original_Menge, Original_HaendlerPositionsNr, Original_HaendlerUnterPositionsNr, Original_Produkttyp, Original_Status, Original_LieferantenID, Original_GTIN, Original_Produktnummer, Original_Fehlercode, Original_waehlbar, Original_gewaehlt, Original_IsPaketAnfang, Original_IsPaketEnde, Original_IsPaketPos)
        End Function
    End Class
    
End Namespace
