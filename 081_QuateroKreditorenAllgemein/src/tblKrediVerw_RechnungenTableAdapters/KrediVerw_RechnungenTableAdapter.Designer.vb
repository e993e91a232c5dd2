Namespace tblKrediVerw_RechnungenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class KrediVerw_RechnungenTableAdapter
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
            tableMapping.DataSetTable = "KrediVerw_Rechnungen"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("RechNr", "RechNr")
            tableMapping.ColumnMappings.Add("LiefNr", "LiefNr")
            tableMapping.ColumnMappings.Add("RechDatum", "RechDatum")
            tableMapping.ColumnMappings.Add("ValutaDatum", "ValutaDatum")
            tableMapping.ColumnMappings.Add("BelegNr", "BelegNr")
            tableMapping.ColumnMappings.Add("Bankeinzug", "Bankeinzug")
            tableMapping.ColumnMappings.Add("SkontoZiel", "SkontoZiel")
            tableMapping.ColumnMappings.Add("ZahlZiel", "ZahlZiel")
            tableMapping.ColumnMappings.Add("SkontoSatz", "SkontoSatz")
            tableMapping.ColumnMappings.Add("Hauswährung", "Hauswährung")
            tableMapping.ColumnMappings.Add("Druckwährung", "Druckwährung")
            tableMapping.ColumnMappings.Add("Sachbearbeiter", "Sachbearbeiter")
            tableMapping.ColumnMappings.Add("FiBuGebucht", "FiBuGebucht")
            tableMapping.ColumnMappings.Add("Konto", "Konto")
            tableMapping.ColumnMappings.Add("Kostenstelle", "Kostenstelle")
            tableMapping.ColumnMappings.Add("UST", "UST")
            tableMapping.ColumnMappings.Add("Kommission", "Kommission")
            tableMapping.ColumnMappings.Add("ZahlungGesperrt", "ZahlungGesperrt")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[KrediVerw_Rechnungen] WHERE (([ID] = @Original_ID) AND ([RechN"& _ 
                "r] = @Original_RechNr) AND ([LiefNr] = @Original_LiefNr) AND ([RechDatum] = @Ori"& _ 
                "ginal_RechDatum) AND ([ValutaDatum] = @Original_ValutaDatum) AND ((@IsNull_Beleg"& _ 
                "Nr = 1 AND [BelegNr] IS NULL) OR ([BelegNr] = @Original_BelegNr)) AND ([Bankeinz"& _ 
                "ug] = @Original_Bankeinzug) AND ([SkontoZiel] = @Original_SkontoZiel) AND ([ZahlZ"& _ 
                "iel] = @Original_ZahlZiel) AND ((@IsNull_SkontoSatz = 1 AND [SkontoSatz] IS NULL)"& _ 
                " OR ([SkontoSatz] = @Original_SkontoSatz)) AND ([Hauswährung] = @Original_Hausw"& _ 
                "ährung) AND ([Druckwährung] = @Original_Druckwährung) AND ((@IsNull_Sachbearbeit"& _ 
                "er = 1 AND [Sachbearbeiter] IS NULL) OR ([Sachbearbeiter] = @Original_Sachbearbe"& _ 
                "iter)) AND ([FiBuGebucht] = @Original_FiBuGebucht) AND ((@IsNull_Konto = 1 AND [K"& _ 
                "onto] IS NULL) OR ([Konto] = @Original_Konto)) AND ((@IsNull_Kostenstelle = 1 AND"& _ 
                " [Kostenstelle] IS NULL) OR ([Kostenstelle] = @Original_Kostenstelle)) AND ([UST]"& _ 
                " = @Original_UST) AND ((@IsNull_Kommission = 1 AND [Kommission] IS NULL) OR ([Ko"& _ 
                "mmission] = @Original_Kommission)) AND ((@IsNull_ZahlungGesperrt = 1 AND [Zahlung"& _ 
                "Gesperrt] IS NULL) OR ([ZahlungGesperrt] = @Original_ZahlungGesperrt)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LiefNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LiefNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ValutaDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ValutaDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BelegNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BelegNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bankeinzug", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzug", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SkontoZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoZiel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZahlZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlZiel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SkontoSatz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SkontoSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sachbearbeiter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FiBuGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FiBuGebucht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Konto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Konto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kostenstelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kostenstelle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UST", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "UST", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kommission", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kommission", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ZahlungGesperrt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZahlungGesperrt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[KrediVerw_Rechnungen] ([RechNr], [LiefNr], [RechDatum], [Valut"& _ 
                "aDatum], [BelegNr], [Bankeinzug], [SkontoZiel], [ZahlZiel], [SkontoSatz], [Hausw"& _ 
                "ährung], [Druckwährung], [Sachbearbeiter], [FiBuGebucht], [Konto], [Kostenstelle"& _ 
                "], [UST], [Kommission], [ZahlungGesperrt]) VALUES (@RechNr, @LiefNr, @RechDatum,"& _ 
                " @ValutaDatum, @BelegNr, @Bankeinzug, @SkontoZiel, @ZahlZiel, @SkontoSatz, @Haus"& _ 
                "währung, @Druckwährung, @Sachbearbeiter, @FiBuGebucht, @Konto, @Kostenstelle, @U"& _ 
                "ST, @Kommission, @ZahlungGesperrt);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"S"& _ 
                "ELECT ID, RechNr, LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZie"& _ 
                "l, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, FiBuGebucht,"& _ 
                " Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt FROM KrediVerw_Rechnungen"& _ 
                " WHERE (LiefNr = @LiefNr) AND (RechNr = @RechNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LiefNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LiefNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ValutaDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ValutaDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BelegNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzug", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzug", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoZiel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlZiel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FiBuGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FiBuGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Konto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kostenstelle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UST", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "UST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kommission", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlungGesperrt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[KrediVerw_Rechnungen] SET [RechNr] = @RechNr, [LiefNr] = @LiefNr, ["& _ 
                "RechDatum] = @RechDatum, [ValutaDatum] = @ValutaDatum, [BelegNr] = @BelegNr, [Ba"& _ 
                "nkeinzug] = @Bankeinzug, [SkontoZiel] = @SkontoZiel, [ZahlZiel] = @ZahlZiel, [Sk"& _ 
                "ontoSatz] = @SkontoSatz, [Hauswährung] = @Hauswährung, [Druckwährung] = @Druckw"& _ 
                "ährung, [Sachbearbeiter] = @Sachbearbeiter, [FiBuGebucht] = @FiBuGebucht, [Konto"& _ 
                "] = @Konto, [Kostenstelle] = @Kostenstelle, [UST] = @UST, [Kommission] = @Kommis"& _ 
                "sion, [ZahlungGesperrt] = @ZahlungGesperrt WHERE (([ID] = @Original_ID) AND ([Re"& _ 
                "chNr] = @Original_RechNr) AND ([LiefNr] = @Original_LiefNr) AND ([RechDatum] = @"& _ 
                "Original_RechDatum) AND ([ValutaDatum] = @Original_ValutaDatum) AND ((@IsNull_Be"& _ 
                "legNr = 1 AND [BelegNr] IS NULL) OR ([BelegNr] = @Original_BelegNr)) AND ([Banke"& _ 
                "inzug] = @Original_Bankeinzug) AND ([SkontoZiel] = @Original_SkontoZiel) AND ([Za"& _ 
                "hlZiel] = @Original_ZahlZiel) AND ((@IsNull_SkontoSatz = 1 AND [SkontoSatz] IS NU"& _ 
                "LL) OR ([SkontoSatz] = @Original_SkontoSatz)) AND ([Hauswährung] = @Original_Haus"& _ 
                "währung) AND ([Druckwährung] = @Original_Druckwährung) AND ((@IsNull_Sachbearbei"& _ 
                "ter = 1 AND [Sachbearbeiter] IS NULL) OR ([Sachbearbeiter] = @Original_Sachbearb"& _ 
                "eiter)) AND ([FiBuGebucht] = @Original_FiBuGebucht) AND ((@IsNull_Konto = 1 AND ["& _ 
                "Konto] IS NULL) OR ([Konto] = @Original_Konto)) AND ((@IsNull_Kostenstelle = 1 A"& _ 
                "ND [Kostenstelle] IS NULL) OR ([Kostenstelle] = @Original_Kostenstelle)) AND ([U"& _ 
                "ST] = @Original_UST) AND ((@IsNull_Kommission = 1 AND [Kommission] IS NULL) OR (["& _ 
                "Kommission] = @Original_Kommission)) AND ((@IsNull_ZahlungGesperrt = 1 AND [Zahl"& _ 
                "ungGesperrt] IS NULL) OR ([ZahlungGesperrt] = @Original_ZahlungGesperrt)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SE"& _ 
                "LECT ID, RechNr, LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZiel"& _ 
                ", ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, FiBuGebucht, "& _ 
                "Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt FROM KrediVerw_Rechnungen "& _ 
                "WHERE (LiefNr = @LiefNr) AND (RechNr = @RechNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LiefNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LiefNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ValutaDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ValutaDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BelegNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzug", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzug", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoZiel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlZiel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FiBuGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FiBuGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Konto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kostenstelle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UST", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "UST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kommission", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlungGesperrt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LiefNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LiefNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ValutaDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ValutaDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BelegNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BelegNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Bankeinzug", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzug", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SkontoZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoZiel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZahlZiel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlZiel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SkontoSatz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SkontoSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoSatz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sachbearbeiter", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sachbearbeiter", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sachbearbeiter", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_FiBuGebucht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FiBuGebucht", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Konto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Konto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kostenstelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kostenstelle", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UST", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "UST", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kommission", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kommission", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommission", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ZahlungGesperrt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ZahlungGesperrt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlungGesperrt", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ID, RechNr, LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZie"& _ 
                "l, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, FiBuGebucht,"& _ 
                " Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt FROM dbo.KrediVerw_Rechnu"& _ 
                "ngen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable = New tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblKrediVerw_Rechnungen.KrediVerw_RechnungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblKrediVerw_Rechnungen) As Integer
            Return Me.Adapter.Update(dataSet, "KrediVerw_Rechnungen")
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
        Public Overloads Overridable Function Delete(ByVal Original_ID As Long, ByVal Original_RechNr As String, ByVal Original_LiefNr As Integer, ByVal Original_RechDatum As Date, ByVal Original_ValutaDatum As Date, ByVal Original_BelegNr As String, ByVal Original_Bankeinzug As Boolean, ByVal Original_SkontoZiel As Integer, ByVal Original_ZahlZiel As Integer, ByVal Original_SkontoSatz As Global.System.Nullable(Of Double), ByVal Original_Hauswährung As String, ByVal Original_Druckwährung As String, ByVal Original_Sachbearbeiter As String, ByVal Original_FiBuGebucht As Boolean, ByVal Original_Konto As String, ByVal Original_Kostenstelle As String, ByVal Original_UST As Decimal, ByVal Original_Kommission As String, ByVal Original_ZahlungGesperrt As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ID,Long)
            If (Original_RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RechNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LiefNr,Integer)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_RechDatum,Date)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_ValutaDatum,Date)
            If (Original_BelegNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_BelegNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Bankeinzug,Boolean)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_SkontoZiel,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_ZahlZiel,Integer)
            If (Original_SkontoSatz.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_SkontoSatz.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Hauswährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Hauswährung")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Hauswährung,String)
            End If
            If (Original_Druckwährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Druckwährung")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Druckwährung,String)
            End If
            If (Original_Sachbearbeiter Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Sachbearbeiter,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_FiBuGebucht,Boolean)
            If (Original_Konto Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Konto,String)
            End If
            If (Original_Kostenstelle Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Kostenstelle,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_UST,Decimal)
            If (Original_Kommission Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_Kommission,String)
            End If
            If (Original_ZahlungGesperrt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_ZahlungGesperrt.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal RechNr As String, ByVal LiefNr As Integer, ByVal RechDatum As Date, ByVal ValutaDatum As Date, ByVal BelegNr As String, ByVal Bankeinzug As Boolean, ByVal SkontoZiel As Integer, ByVal ZahlZiel As Integer, ByVal SkontoSatz As Global.System.Nullable(Of Double), ByVal Hauswährung As String, ByVal Druckwährung As String, ByVal Sachbearbeiter As String, ByVal FiBuGebucht As Boolean, ByVal Konto As String, ByVal Kostenstelle As String, ByVal UST As Decimal, ByVal Kommission As String, ByVal ZahlungGesperrt As Global.System.Nullable(Of Boolean)) As Integer
            If (RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(RechNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(LiefNr,Integer)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(RechDatum,Date)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(ValutaDatum,Date)
            If (BelegNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(BelegNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Bankeinzug,Boolean)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(SkontoZiel,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ZahlZiel,Integer)
            If (SkontoSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(SkontoSatz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Hauswährung")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Hauswährung,String)
            End If
            If (Druckwährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Druckwährung")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Druckwährung,String)
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Sachbearbeiter,String)
            End If
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(FiBuGebucht,Boolean)
            If (Konto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Konto,String)
            End If
            If (Kostenstelle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Kostenstelle,String)
            End If
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(UST,Decimal)
            If (Kommission Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Kommission,String)
            End If
            If (ZahlungGesperrt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(ZahlungGesperrt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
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
                    ByVal RechNr As String,  _
                    ByVal LiefNr As Integer,  _
                    ByVal RechDatum As Date,  _
                    ByVal ValutaDatum As Date,  _
                    ByVal BelegNr As String,  _
                    ByVal Bankeinzug As Boolean,  _
                    ByVal SkontoZiel As Integer,  _
                    ByVal ZahlZiel As Integer,  _
                    ByVal SkontoSatz As Global.System.Nullable(Of Double),  _
                    ByVal Hauswährung As String,  _
                    ByVal Druckwährung As String,  _
                    ByVal Sachbearbeiter As String,  _
                    ByVal FiBuGebucht As Boolean,  _
                    ByVal Konto As String,  _
                    ByVal Kostenstelle As String,  _
                    ByVal UST As Decimal,  _
                    ByVal Kommission As String,  _
                    ByVal ZahlungGesperrt As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_ID As Long,  _
                    ByVal Original_RechNr As String,  _
                    ByVal Original_LiefNr As Integer,  _
                    ByVal Original_RechDatum As Date,  _
                    ByVal Original_ValutaDatum As Date,  _
                    ByVal Original_BelegNr As String,  _
                    ByVal Original_Bankeinzug As Boolean,  _
                    ByVal Original_SkontoZiel As Integer,  _
                    ByVal Original_ZahlZiel As Integer,  _
                    ByVal Original_SkontoSatz As Global.System.Nullable(Of Double),  _
                    ByVal Original_Hauswährung As String,  _
                    ByVal Original_Druckwährung As String,  _
                    ByVal Original_Sachbearbeiter As String,  _
                    ByVal Original_FiBuGebucht As Boolean,  _
                    ByVal Original_Konto As String,  _
                    ByVal Original_Kostenstelle As String,  _
                    ByVal Original_UST As Decimal,  _
                    ByVal Original_Kommission As String,  _
                    ByVal Original_ZahlungGesperrt As Global.System.Nullable(Of Boolean)) As Integer
            If (RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(RechNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LiefNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RechDatum,Date)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ValutaDatum,Date)
            If (BelegNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(BelegNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Bankeinzug,Boolean)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(SkontoZiel,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ZahlZiel,Integer)
            If (SkontoSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(SkontoSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Hauswährung")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Hauswährung,String)
            End If
            If (Druckwährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Druckwährung")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Druckwährung,String)
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Sachbearbeiter,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(FiBuGebucht,Boolean)
            If (Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Konto,String)
            End If
            If (Kostenstelle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Kostenstelle,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(UST,Decimal)
            If (Kommission Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Kommission,String)
            End If
            If (ZahlungGesperrt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ZahlungGesperrt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_ID,Long)
            If (Original_RechNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_RechNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_LiefNr,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_RechDatum,Date)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_ValutaDatum,Date)
            If (Original_BelegNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_BelegNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Bankeinzug,Boolean)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_SkontoZiel,Integer)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_ZahlZiel,Integer)
            If (Original_SkontoSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_SkontoSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_Hauswährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Hauswährung")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Hauswährung,String)
            End If
            If (Original_Druckwährung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Druckwährung")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Druckwährung,String)
            End If
            If (Original_Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Sachbearbeiter,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_FiBuGebucht,Boolean)
            If (Original_Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Konto,String)
            End If
            If (Original_Kostenstelle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Kostenstelle,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_UST,Decimal)
            If (Original_Kommission Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_Kommission,String)
            End If
            If (Original_ZahlungGesperrt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_ZahlungGesperrt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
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
                    ByVal RechDatum As Date,  _
                    ByVal ValutaDatum As Date,  _
                    ByVal BelegNr As String,  _
                    ByVal Bankeinzug As Boolean,  _
                    ByVal SkontoZiel As Integer,  _
                    ByVal ZahlZiel As Integer,  _
                    ByVal SkontoSatz As Global.System.Nullable(Of Double),  _
                    ByVal Hauswährung As String,  _
                    ByVal Druckwährung As String,  _
                    ByVal Sachbearbeiter As String,  _
                    ByVal FiBuGebucht As Boolean,  _
                    ByVal Konto As String,  _
                    ByVal Kostenstelle As String,  _
                    ByVal UST As Decimal,  _
                    ByVal Kommission As String,  _
                    ByVal ZahlungGesperrt As Global.System.Nullable(Of Boolean),  _
                    ByVal Original_ID As Long,  _
                    ByVal Original_RechNr As String,  _
                    ByVal Original_LiefNr As Integer,  _
                    ByVal Original_RechDatum As Date,  _
                    ByVal Original_ValutaDatum As Date,  _
                    ByVal Original_BelegNr As String,  _
                    ByVal Original_Bankeinzug As Boolean,  _
                    ByVal Original_SkontoZiel As Integer,  _
                    ByVal Original_ZahlZiel As Integer,  _
                    ByVal Original_SkontoSatz As Global.System.Nullable(Of Double),  _
                    ByVal Original_Hauswährung As String,  _
                    ByVal Original_Druckwährung As String,  _
                    ByVal Original_Sachbearbeiter As String,  _
                    ByVal Original_FiBuGebucht As Boolean,  _
                    ByVal Original_Konto As String,  _
                    ByVal Original_Kostenstelle As String,  _
                    ByVal Original_UST As Decimal,  _
                    ByVal Original_Kommission As String,  _
                    ByVal Original_ZahlungGesperrt As Global.System.Nullable(Of Boolean)) As Integer
            Return Me.Update(Original_RechNr, Original_LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZiel, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, Sachbearbeiter, FiBuGebucht, Konto, Kostenstelle, UST, Kommission, ZahlungGesperrt, Original_ID, Original_RechNr, Original_LiefNr, Original_RechDatum, Original_ValutaDatum, Original_BelegNr, Original_Bankeinzug, Original_SkontoZiel, Original_ZahlZiel, Original_SkontoSatz, Original_Hauswährung, Original_Druckwährung, Original_Sachbearbeiter, Original_FiBuGebucht, Original_Konto, Original_Kostenstelle, Original_UST, Original_Kommission, Original_ZahlungGesperrt)
        End Function
    End Class
    
End Namespace
