Option Strict Off
Option Explicit On

Namespace tblAuftrag_RechnungenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_RechnungenTableAdapter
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
            tableMapping.DataSetTable = "Auftrag_Rechnungen"
            tableMapping.ColumnMappings.Add("Rechnung_AuftragNr", "Rechnung_AuftragNr")
            tableMapping.ColumnMappings.Add("RechDatum", "RechDatum")
            tableMapping.ColumnMappings.Add("Erläuterung", "Erläuterung")
            tableMapping.ColumnMappings.Add("RechBetrag(Brutto)", "RechBetrag(Brutto)")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("Hauswährung", "Hauswährung")
            tableMapping.ColumnMappings.Add("Druckwährung", "Druckwährung")
            tableMapping.ColumnMappings.Add("RechBetrag(Netto)", "RechBetrag(Netto)")
            tableMapping.ColumnMappings.Add("MwSt", "MwSt")
            tableMapping.ColumnMappings.Add("AusgabeBez", "AusgabeBez")
            tableMapping.ColumnMappings.Add("AbzugBetrag", "AbzugBetrag")
            tableMapping.ColumnMappings.Add("AB_Netto", "AB_Netto")
            tableMapping.ColumnMappings.Add("Netto", "Netto")
            tableMapping.ColumnMappings.Add("RechnungNr", "RechnungNr")
            tableMapping.ColumnMappings.Add("MwSt_Satz", "MwSt_Satz")
            tableMapping.ColumnMappings.Add("VonAufmassBlatt", "VonAufmassBlatt")
            tableMapping.ColumnMappings.Add("BisAufmassBlatt", "BisAufmassBlatt")
            tableMapping.ColumnMappings.Add("MwStArt", "MwStArt")
            tableMapping.ColumnMappings.Add("RechnungGedruckt", "RechnungGedruckt")
            tableMapping.ColumnMappings.Add("Gegenkonto", "Gegenkonto")
            tableMapping.ColumnMappings.Add("Wechselkurs", "Wechselkurs")
            tableMapping.ColumnMappings.Add("WechselkursPJWährung", "WechselkursPJWährung")
            tableMapping.ColumnMappings.Add("RechBetragBrutto_DW", "RechBetragBrutto_DW")
            tableMapping.ColumnMappings.Add("RechBetragNetto_DW", "RechBetragNetto_DW")
            tableMapping.ColumnMappings.Add("MWSTBetrag_DW", "MWSTBetrag_DW")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Auftrag_Rechnungen"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE"& _ 
                "        (Rechnung_AuftragNr = @Original_Rechnung_AuftragNr) AND (RechnungN"& _ 
                "r = @Original_RechnungNr)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Rechnung_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_Rechnungen] ([Rechnung_AuftragNr], [RechDatum], [Erläuterung]"& _ 
                ", [RechBetrag(Brutto)], [LfdNr], [Hauswährung], [Druckwährung], [RechBetrag(Nett"& _ 
                "o)], [MwSt], [AusgabeBez], [AbzugBetrag], [AB_Netto], [Netto], [RechnungNr], [Mw"& _ 
                "St_Satz], [VonAufmassBlatt], [BisAufmassBlatt], [MwStArt], [RechnungGedruckt], [G"& _ 
                "egenkonto], [Wechselkurs], [WechselkursPJWährung], [RechBetragBrutto_DW], [RechB"& _ 
                "etragNetto_DW], [MWSTBetrag_DW]) VALUES (@Rechnung_AuftragNr, @RechDatum, @Erläu"& _ 
                "terung, @p1, @LfdNr, @Hauswährung, @Druckwährung, @p4, @MwSt, @AusgabeBez, @Abzu"& _ 
                "gBetrag, @AB_Netto, @Netto, @RechnungNr, @MwSt_Satz, @VonAufmassBlatt, @BisAufma"& _ 
                "ssBlatt, @MwStArt, @RechnungGedruckt, @Gegenkonto, @Wechselkurs, @WechselkursPJW"& _ 
                "ährung, @RechBetragBrutto_DW, @RechBetragNetto_DW, @MWSTBetrag_DW);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Rechnu"& _ 
                "ng_AuftragNr, RechDatum, Erläuterung, [RechBetrag(Brutto)], LfdNr, Hauswährung, "& _ 
                "Druckwährung, [RechBetrag(Netto)], MwSt, AusgabeBez, AbzugBetrag, AB_Netto, Nett"& _ 
                "o, RechnungNr, MwSt_Satz, VonAufmassBlatt, BisAufmassBlatt, MwStArt, RechnungGed"& _ 
                "ruckt, Gegenkonto, Wechselkurs, WechselkursPJWährung, RechBetragBrutto_DW, RechB"& _ 
                "etragNetto_DW, MWSTBetrag_DW FROM Auftrag_Rechnungen WHERE (RechnungNr = @Rechnu"& _ 
                "ngNr) AND (Rechnung_AuftragNr = @Rechnung_AuftragNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnung_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erläuterung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Erläuterung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@p1", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetrag(Brutto)", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@p4", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetrag(Netto)", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusgabeBez", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgabeBez", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbzugBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbzugBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AB_Netto", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt_Satz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonAufmassBlatt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonAufmassBlatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisAufmassBlatt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BisAufmassBlatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungGedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungGedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gegenkonto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gegenkonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wechselkurs", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Auftrag_Rechnungen"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                Rechnung_AuftragN"& _ 
                "r = @Rechnung_AuftragNr, RechDatum = @RechDatum, Erläuterung = @Erläuterung, [Re"& _ 
                "chBetrag(Brutto)] = @p1, LfdNr = @LfdNr, Hauswährung = @Hauswährung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  "& _ 
                "                       Druckwährung = @Druckwährung, [RechBetrag(Netto)] = @p4, "& _ 
                "MwSt = @MwSt, AusgabeBez = @AusgabeBez, AbzugBetrag = @AbzugBetrag, AB_Netto = @A"& _ 
                "B_Netto, Netto = @Netto, RechnungNr = @RechnungNr,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" "& _ 
                "                         MwSt_Satz = @MwSt_Satz, VonAufmassBlatt = @VonAufmassBl"& _ 
                "att, BisAufmassBlatt = @BisAufmassBlatt, MwStArt = @MwStArt, RechnungGedruckt = @"& _ 
                "RechnungGedruckt, Gegenkonto = @Gegenkonto, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " Wechselkurs = @Wechselkurs, WechselkursPJWährung = @WechselkursPJWährung, RechB"& _ 
                "etragBrutto_DW = @RechBetragBrutto_DW, RechBetragNetto_DW = @RechBetragNetto_DW,"& _ 
                " "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         MWSTBetrag_DW = @MWSTBetrag_DW"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE   "& _ 
                "     (Rechnung_AuftragNr = @Original_Rechnung_AuftragNr) AND (RechnungNr = @Origina"& _ 
                "l_RechnungNr); "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Rechnung_AuftragNr, RechDatum, Erläuteru"& _ 
                "ng, [RechBetrag(Brutto)], LfdNr, Hauswährung, Druckwährung, [RechBetrag(Netto)],"& _ 
                " MwSt, AusgabeBez, AbzugBetrag, AB_Netto, Netto, RechnungNr, MwSt_Satz, VonAufma"& _ 
                "ssBlatt, BisAufmassBlatt, MwStArt, RechnungGedruckt, Gegenkonto, Wechselkurs, We"& _ 
                "chselkursPJWährung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW FROM "& _ 
                "Auftrag_Rechnungen WHERE (RechnungNr = @RechnungNr) AND (Rechnung_AuftragNr = @R"& _ 
                "echnung_AuftragNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnung_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "RechDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erläuterung", Global.System.Data.SqlDbType.Text, 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "Erläuterung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@p1", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetrag(Brutto)", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@p4", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetrag(Netto)", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AusgabeBez", Global.System.Data.SqlDbType.Text, 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "AusgabeBez", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbzugBetrag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AbzugBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AB_Netto", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt_Satz", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt_Satz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonAufmassBlatt", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "VonAufmassBlatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisAufmassBlatt", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "BisAufmassBlatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStArt", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MwStArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungGedruckt", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungGedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gegenkonto", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Gegenkonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Wechselkurs", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Wechselkurs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WechselkursPJWährung", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "WechselkursPJWährung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragBrutto_DW", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragBrutto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechBetragNetto_DW", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "RechBetragNetto_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTBetrag_DW", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTBetrag_DW", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Rechnung_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(3) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        Rechnung_AuftragNr, RechDatum, Erläuterung, [RechBetrag(Brutto"& _ 
                ")], LfdNr, Hauswährung, Druckwährung, [RechBetrag(Netto)], MwSt, AusgabeBez, Abz"& _ 
                "ugBetrag, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AB_Netto, Netto, RechnungNr, MwSt_Satz, VonAufm"& _ 
                "assBlatt, BisAufmassBlatt, MwStArt, RechnungGedruckt, Gegenkonto, Wechselkurs, We"& _ 
                "chselkursPJWährung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM     "& _ 
                "       Auftrag_Rechnungen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM Auftrag_Rechnungen"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (Rechnung_AuftragNr = @Au"& _ 
                "ftragNr) AND (RechnungNr = @RechnungNr)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT        AB_Netto, AbzugBetrag, AusgabeBez, BisAufmassBlatt, Druckw"& _ 
                "ährung, Erläuterung, Gegenkonto, Hauswährung, LfdNr, MWSTBetrag_DW, MwSt, MwStAr"& _ 
                "t, MwSt_Satz, Netto, [RechBetrag(Brutto)], "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  [RechBetrag(Netto)], RechBetragBrutto_DW, RechBetragNetto_DW, RechDatum, Rechnun"& _ 
                "gGedruckt, RechnungNr, Rechnung_AuftragNr, VonAufmassBlatt, Wechselkurs, Wechsel"& _ 
                "kursPJWährung"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftrag_Rechnungen"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE  "& _ 
                "      (Rechnung_AuftragNr = @AuftragNr) ORDER BY LfdNr"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT AB_Netto, AbzugBetrag, AusgabeBez, BisAufmassBlatt, Druckwährung, Erläuteru"& _ 
                "ng, Gegenkonto, Hauswährung, LfdNr, MWSTBetrag_DW, MwSt, MwStArt, MwSt_Satz, Net"& _ 
                "to, [RechBetrag(Brutto)], [RechBetrag(Netto)], RechBetragBrutto_DW, RechBetragNe"& _ 
                "tto_DW, RechDatum, RechnungGedruckt, RechnungNr, Rechnung_AuftragNr, VonAufmassB"& _ 
                "latt, Wechselkurs, WechselkursPJWährung FROM Auftrag_Rechnungen WHERE (Rechnung_"& _ 
                "AuftragNr = @AuftragNr) AND (RechnungNr = @RechnungNr)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnung_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = New tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable, ByVal AuftragNr As String) As Integer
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = New tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillRechnung(ByVal dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable, ByVal AuftragNr As String, ByVal RechnungNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(RechnungNr,String)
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
        Public Overloads Overridable Function GetRechnung(ByVal AuftragNr As String, ByVal RechnungNr As String) As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(RechnungNr,String)
            End If
            Dim dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = New tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Rechnungen) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Rechnungen")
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
        Public Overloads Overridable Function Delete(ByVal Original_Rechnung_AuftragNr As String, ByVal Original_RechnungNr As String) As Integer
            If (Original_Rechnung_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Rechnung_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Rechnung_AuftragNr,String)
            End If
            If (Original_RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechnungNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_RechnungNr,String)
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
        Public Overloads Overridable Function Insert(ByVal Rechnung_AuftragNr As String, ByVal RechDatum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal p1 As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal p4 As Global.System.Nullable(Of Double), ByVal MwSt As Global.System.Nullable(Of Double), ByVal AusgabeBez As String, ByVal AbzugBetrag As Global.System.Nullable(Of Double), ByVal AB_Netto As Global.System.Nullable(Of Boolean), ByVal Netto As Global.System.Nullable(Of Double), ByVal RechnungNr As String, ByVal MwSt_Satz As Global.System.Nullable(Of Double), ByVal VonAufmassBlatt As String, ByVal BisAufmassBlatt As String, ByVal MwStArt As Global.System.Nullable(Of Byte), ByVal RechnungGedruckt As Boolean, ByVal Gegenkonto As String, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double)) As Integer
            If (Rechnung_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Rechnung_AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Rechnung_AuftragNr,String)
            End If
            If (RechDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(RechDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Erläuterung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Erläuterung,String)
            End If
            If (p1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(p1.Value,Double)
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
            If (p4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(p4.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(MwSt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (AusgabeBez Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(AusgabeBez,String)
            End If
            If (AbzugBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(AbzugBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AB_Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(AB_Netto.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Netto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNr")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(RechnungNr,String)
            End If
            If (MwSt_Satz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(MwSt_Satz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (VonAufmassBlatt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(VonAufmassBlatt,String)
            End If
            If (BisAufmassBlatt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(BisAufmassBlatt,String)
            End If
            If (MwStArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(MwStArt.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(RechnungGedruckt,Boolean)
            If (Gegenkonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Gegenkonto,String)
            End If
            If (Wechselkurs.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Wechselkurs.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal Rechnung_AuftragNr As String, ByVal RechDatum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal p1 As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal p4 As Global.System.Nullable(Of Double), ByVal MwSt As Global.System.Nullable(Of Double), ByVal AusgabeBez As String, ByVal AbzugBetrag As Global.System.Nullable(Of Double), ByVal AB_Netto As Global.System.Nullable(Of Boolean), ByVal Netto As Global.System.Nullable(Of Double), ByVal RechnungNr As String, ByVal MwSt_Satz As Global.System.Nullable(Of Double), ByVal VonAufmassBlatt As String, ByVal BisAufmassBlatt As String, ByVal MwStArt As Global.System.Nullable(Of Byte), ByVal RechnungGedruckt As Boolean, ByVal Gegenkonto As String, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal Original_Rechnung_AuftragNr As String, ByVal Original_RechnungNr As String) As Integer
            If (Rechnung_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Rechnung_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Rechnung_AuftragNr,String)
            End If
            If (RechDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(RechDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Erläuterung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Erläuterung,String)
            End If
            If (p1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(p1.Value,Double)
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
            If (p4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(p4.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(MwSt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (AusgabeBez Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(AusgabeBez,String)
            End If
            If (AbzugBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(AbzugBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AB_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(AB_Netto.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(RechnungNr,String)
            End If
            If (MwSt_Satz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(MwSt_Satz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (VonAufmassBlatt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(VonAufmassBlatt,String)
            End If
            If (BisAufmassBlatt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(BisAufmassBlatt,String)
            End If
            If (MwStArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(MwStArt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(RechnungGedruckt,Boolean)
            If (Gegenkonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Gegenkonto,String)
            End If
            If (Wechselkurs.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Wechselkurs.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (WechselkursPJWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(WechselkursPJWährung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (RechBetragBrutto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(RechBetragBrutto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (RechBetragNetto_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(RechBetragNetto_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (MWSTBetrag_DW.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(MWSTBetrag_DW.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_Rechnung_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Rechnung_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Rechnung_AuftragNr,String)
            End If
            If (Original_RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_RechnungNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_RechnungNr,String)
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
        Public Overloads Overridable Function Update(ByVal RechDatum As Global.System.Nullable(Of Date), ByVal Erläuterung As String, ByVal p1 As Global.System.Nullable(Of Double), ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal p4 As Global.System.Nullable(Of Double), ByVal MwSt As Global.System.Nullable(Of Double), ByVal AusgabeBez As String, ByVal AbzugBetrag As Global.System.Nullable(Of Double), ByVal AB_Netto As Global.System.Nullable(Of Boolean), ByVal Netto As Global.System.Nullable(Of Double), ByVal MwSt_Satz As Global.System.Nullable(Of Double), ByVal VonAufmassBlatt As String, ByVal BisAufmassBlatt As String, ByVal MwStArt As Global.System.Nullable(Of Byte), ByVal RechnungGedruckt As Boolean, ByVal Gegenkonto As String, ByVal Wechselkurs As Global.System.Nullable(Of Double), ByVal WechselkursPJWährung As Global.System.Nullable(Of Double), ByVal RechBetragBrutto_DW As Global.System.Nullable(Of Double), ByVal RechBetragNetto_DW As Global.System.Nullable(Of Double), ByVal MWSTBetrag_DW As Global.System.Nullable(Of Double), ByVal Original_Rechnung_AuftragNr As String, ByVal Original_RechnungNr As String) As Integer
            Return Me.Update(Original_Rechnung_AuftragNr, RechDatum, Erläuterung, p1, LfdNr, Hauswährung, Druckwährung, p4, MwSt, AusgabeBez, AbzugBetrag, AB_Netto, Netto, Original_RechnungNr, MwSt_Satz, VonAufmassBlatt, BisAufmassBlatt, MwStArt, RechnungGedruckt, Gegenkonto, Wechselkurs, WechselkursPJWährung, RechBetragBrutto_DW, RechBetragNetto_DW, MWSTBetrag_DW, Original_Rechnung_AuftragNr, Original_RechnungNr)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteByAuftragNr_SonstKey(ByVal AuftragNr As String, ByVal RechnungNr As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                command.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (RechnungNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("RechnungNr")
            Else
                command.Parameters(1).Value = CType(RechnungNr,String)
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
            MyClass.New
            Me.Connection = Con
        End Sub
    End Class
    
End Namespace
