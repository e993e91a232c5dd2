Namespace tblTmpRegieDrucktabelleTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class TmpRegieDrucktabelleTableAdapter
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
            tableMapping.DataSetTable = "TmpRegieDrucktabelle"
            tableMapping.ColumnMappings.Add("ProgID", "ProgID")
            tableMapping.ColumnMappings.Add("VorgangNr", "VorgangNr")
            tableMapping.ColumnMappings.Add("SortID", "SortID")
            tableMapping.ColumnMappings.Add("LfdNr", "LfdNr")
            tableMapping.ColumnMappings.Add("Zeilentyp", "Zeilentyp")
            tableMapping.ColumnMappings.Add("Bezeichnung", "Bezeichnung")
            tableMapping.ColumnMappings.Add("Menge", "Menge")
            tableMapping.ColumnMappings.Add("EP", "EP")
            tableMapping.ColumnMappings.Add("GP", "GP")
            tableMapping.ColumnMappings.Add("DruckMenge", "DruckMenge")
            tableMapping.ColumnMappings.Add("DruckEP", "DruckEP")
            tableMapping.ColumnMappings.Add("DruckGP", "DruckGP")
            tableMapping.ColumnMappings.Add("Einheit", "Einheit")
            tableMapping.ColumnMappings.Add("Position", "Position")
            tableMapping.ColumnMappings.Add("TextAusDatei", "TextAusDatei")
            tableMapping.ColumnMappings.Add("BildAusDatei", "BildAusDatei")
            tableMapping.ColumnMappings.Add("MWSTSatz", "MWSTSatz")
            tableMapping.ColumnMappings.Add("IsPaketPos", "IsPaketPos")
            tableMapping.ColumnMappings.Add("IsUnterPos", "IsUnterPos")
            tableMapping.ColumnMappings.Add("ControlString", "ControlString")
            tableMapping.ColumnMappings.Add("LohnEP", "LohnEP")
            tableMapping.ColumnMappings.Add("MaterialEP", "MaterialEP")
            tableMapping.ColumnMappings.Add("LohnGP", "LohnGP")
            tableMapping.ColumnMappings.Add("MaterialGP", "MaterialGP")
            tableMapping.ColumnMappings.Add("LohnGPRaw", "LohnGPRaw")
            tableMapping.ColumnMappings.Add("MaterialGPRaw", "MaterialGPRaw")
            tableMapping.ColumnMappings.Add("InfoPreis", "InfoPreis")
            tableMapping.ColumnMappings.Add("LohnMinEinzel", "LohnMinEinzel")
            tableMapping.ColumnMappings.Add("LohnMinGesamt", "LohnMinGesamt")
            tableMapping.ColumnMappings.Add("Bez1", "Bez1")
            tableMapping.ColumnMappings.Add("Bez2", "Bez2")
            tableMapping.ColumnMappings.Add("Bez3", "Bez3")
            tableMapping.ColumnMappings.Add("Bez4", "Bez4")
            tableMapping.ColumnMappings.Add("Bez5", "Bez5")
            tableMapping.ColumnMappings.Add("Bez6", "Bez6")
            tableMapping.ColumnMappings.Add("Bez7", "Bez7")
            tableMapping.ColumnMappings.Add("Bez8", "Bez8")
            tableMapping.ColumnMappings.Add("Bez9", "Bez9")
            tableMapping.ColumnMappings.Add("Bez10", "Bez10")
            tableMapping.ColumnMappings.Add("NichtDrucken", "NichtDrucken")
            tableMapping.ColumnMappings.Add("DruckLohnEP", "DruckLohnEP")
            tableMapping.ColumnMappings.Add("DruckMaterialEP", "DruckMaterialEP")
            tableMapping.ColumnMappings.Add("ArtikelNummer", "ArtikelNummer")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("IsBeschreibungsPos", "IsBeschreibungsPos")
            tableMapping.ColumnMappings.Add("Par35AnteilEP", "Par35AnteilEP")
            tableMapping.ColumnMappings.Add("Par35AnteilGP", "Par35AnteilGP")
            tableMapping.ColumnMappings.Add("Par35AnteilGPRaw", "Par35AnteilGPRaw")
            tableMapping.ColumnMappings.Add("Listenpreis", "Listenpreis")
            tableMapping.ColumnMappings.Add("Zeitstempel", "Zeitstempel")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[TmpRegieDrucktabelle] WHERE (([ProgID] = @Original_ProgID) AND"& _ 
                " ([VorgangNr] = @Original_VorgangNr) AND ([SortID] = @Original_SortID) AND ((@Is"& _ 
                "Null_Zeitstempel = 1 AND [Zeitstempel] IS NULL) OR ([Zeitstempel] = @Original_Z"& _ 
                "eitstempel)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitstempel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitstempel", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitstempel", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitstempel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[TmpRegieDrucktabelle] ([ProgID], [VorgangNr], [SortID], [LfdNr]"& _ 
                ", [Zeilentyp], [Bezeichnung], [Menge], [EP], [GP], [DruckMenge], [DruckEP], [Dru"& _ 
                "ckGP], [Einheit], [Position], [TextAusDatei], [BildAusDatei], [MWSTSatz], [IsPak"& _ 
                "etPos], [IsUnterPos], [ControlString], [LohnEP], [MaterialEP], [LohnGP], [Materi"& _ 
                "alGP], [LohnGPRaw], [MaterialGPRaw], [InfoPreis], [LohnMinEinzel], [LohnMinGesam"& _ 
                "t], [Bez1], [Bez2], [Bez3], [Bez4], [Bez5], [Bez6], [Bez7], [Bez8], [Bez9], [Be"& _ 
                "z10], [NichtDrucken], [DruckLohnEP], [DruckMaterialEP], [ArtikelNummer], [Bestel"& _ 
                "lNummer], [IsBeschreibungsPos], [Par35AnteilEP], [Par35AnteilGP], [Par35AnteilGP"& _ 
                "Raw], [Listenpreis]) VALUES (@ProgID, @VorgangNr, @SortID, @LfdNr, @Zeilentyp, @"& _ 
                "Bezeichnung, @Menge, @EP, @GP, @DruckMenge, @DruckEP, @DruckGP, @Einheit, @Posit"& _ 
                "ion, @TextAusDatei, @BildAusDatei, @MWSTSatz, @IsPaketPos, @IsUnterPos, @Control"& _ 
                "String, @LohnEP, @MaterialEP, @LohnGP, @MaterialGP, @LohnGPRaw, @MaterialGPRaw, "& _ 
                "@InfoPreis, @LohnMinEinzel, @LohnMinGesamt, @Bez1, @Bez2, @Bez3, @Bez4, @Bez5, @"& _ 
                "Bez6, @Bez7, @Bez8, @Bez9, @Bez10, @NichtDrucken, @DruckLohnEP, @DruckMaterialEP,"& _ 
                " @ArtikelNummer, @BestellNummer, @IsBeschreibungsPos, @Par35AnteilEP, @Par35Ante"& _ 
                "ilGP, @Par35AnteilGPRaw, @Listenpreis);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProgID, VorgangNr, SortID, LfdNr, Zeile"& _ 
                "ntyp, Bezeichnung, Menge, EP, GP, DruckMenge, DruckEP, DruckGP, Einheit, Positio"& _ 
                "n, TextAusDatei, BildAusDatei, MWSTSatz, IsPaketPos, IsUnterPos, ControlString, "& _ 
                "LohnEP, MaterialEP, LohnGP, MaterialGP, LohnGPRaw, MaterialGPRaw, InfoPreis, Loh"& _ 
                "nMinEinzel, LohnMinGesamt, Bez1, Bez2, Bez3, Bez4, Bez5, Bez6, Bez7, Bez8, Bez9,"& _ 
                " Bez10, NichtDrucken, DruckLohnEP, DruckMaterialEP, ArtikelNummer, BestellNummer"& _ 
                ", IsBeschreibungsPos, Par35AnteilEP, Par35AnteilGP, Par35AnteilGPRaw, Listenprei"& _ 
                "s, Zeitstempel FROM TmpRegieDrucktabelle WHERE (ProgID = @ProgID) AND (SortID = "& _ 
                "@SortID) AND (VorgangNr = @VorgangNr)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckMenge", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckEP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckGP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Position", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Position", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextAusDatei", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextAusDatei", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BildAusDatei", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BildAusDatei", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTSatz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ControlString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ControlString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InfoPreis", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InfoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinEinzel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinEinzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinGesamt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinGesamt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez1", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez2", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez3", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez4", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez5", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez6", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez7", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez8", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez9", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez10", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NichtDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NichtDrucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckLohnEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckLohnEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckMaterialEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckMaterialEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBeschreibungsPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBeschreibungsPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Listenpreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Listenpreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[TmpRegieDrucktabelle] SET [ProgID] = @ProgID, [VorgangNr] = @VorgangN"& _ 
                "r, [SortID] = @SortID, [LfdNr] = @LfdNr, [Zeilentyp] = @Zeilentyp, [Bezeichnung]"& _ 
                " = @Bezeichnung, [Menge] = @Menge, [EP] = @EP, [GP] = @GP, [DruckMenge] = @Druck"& _ 
                "Menge, [DruckEP] = @DruckEP, [DruckGP] = @DruckGP, [Einheit] = @Einheit, [Positi"& _ 
                "on] = @Position, [TextAusDatei] = @TextAusDatei, [BildAusDatei] = @BildAusDatei,"& _ 
                " [MWSTSatz] = @MWSTSatz, [IsPaketPos] = @IsPaketPos, [IsUnterPos] = @IsUnterPos,"& _ 
                " [ControlString] = @ControlString, [LohnEP] = @LohnEP, [MaterialEP] = @MaterialE"& _ 
                "P, [LohnGP] = @LohnGP, [MaterialGP] = @MaterialGP, [LohnGPRaw] = @LohnGPRaw, [Ma"& _ 
                "terialGPRaw] = @MaterialGPRaw, [InfoPreis] = @InfoPreis, [LohnMinEinzel] = @Lohn"& _ 
                "MinEinzel, [LohnMinGesamt] = @LohnMinGesamt, [Bez1] = @Bez1, [Bez2] = @Bez2, [Be"& _ 
                "z3] = @Bez3, [Bez4] = @Bez4, [Bez5] = @Bez5, [Bez6] = @Bez6, [Bez7] = @Bez7, [Be"& _ 
                "z8] = @Bez8, [Bez9] = @Bez9, [Bez10] = @Bez10, [NichtDrucken] = @NichtDrucken, ["& _ 
                "DruckLohnEP] = @DruckLohnEP, [DruckMaterialEP] = @DruckMaterialEP, [ArtikelNummer"& _ 
                "] = @ArtikelNummer, [BestellNummer] = @BestellNummer, [IsBeschreibungsPos] = @Is"& _ 
                "BeschreibungsPos, [Par35AnteilEP] = @Par35AnteilEP, [Par35AnteilGP] = @Par35Ante"& _ 
                "ilGP, [Par35AnteilGPRaw] = @Par35AnteilGPRaw, [Listenpreis] = @Listenpreis WHERE"& _ 
                " (([ProgID] = @Original_ProgID) AND ([VorgangNr] = @Original_VorgangNr) AND ([So"& _ 
                "rtID] = @Original_SortID) AND ((@IsNull_Zeitstempel = 1 AND [Zeitstempel] IS NUL"& _ 
                "L) OR ([Zeitstempel] = @Original_Zeitstempel)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT ProgID, VorgangNr, SortID, L"& _ 
                "fdNr, Zeilentyp, Bezeichnung, Menge, EP, GP, DruckMenge, DruckEP, DruckGP, Einhe"& _ 
                "it, Position, TextAusDatei, BildAusDatei, MWSTSatz, IsPaketPos, IsUnterPos, Cont"& _ 
                "rolString, LohnEP, MaterialEP, LohnGP, MaterialGP, LohnGPRaw, MaterialGPRaw, Inf"& _ 
                "oPreis, LohnMinEinzel, LohnMinGesamt, Bez1, Bez2, Bez3, Bez4, Bez5, Bez6, Bez7, "& _ 
                "Bez8, Bez9, Bez10, NichtDrucken, DruckLohnEP, DruckMaterialEP, ArtikelNummer, Be"& _ 
                "stellNummer, IsBeschreibungsPos, Par35AnteilEP, Par35AnteilGP, Par35AnteilGPRaw,"& _ 
                " Listenpreis, Zeitstempel FROM TmpRegieDrucktabelle WHERE (ProgID = @ProgID) AND"& _ 
                " (SortID = @SortID) AND (VorgangNr = @VorgangNr)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SortID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNr", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeilentyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Menge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckMenge", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckEP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckGP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Position", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Position", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextAusDatei", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextAusDatei", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BildAusDatei", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BildAusDatei", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTSatz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsPaketPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsPaketPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ControlString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ControlString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InfoPreis", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InfoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinEinzel", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinEinzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinGesamt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinGesamt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez1", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez2", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez3", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez4", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez5", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez6", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez7", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez8", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez9", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bez10", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bez10", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NichtDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NichtDrucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckLohnEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckLohnEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DruckMaterialEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DruckMaterialEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsBeschreibungsPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsBeschreibungsPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilGP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilGP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35AnteilGPRaw", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35AnteilGPRaw", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Listenpreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Listenpreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProgID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_VorgangNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SortID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SortID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitstempel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitstempel", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitstempel", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitstempel", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
            Me._commandCollection(0).CommandText = "SELECT ProgID, VorgangNr, SortID, LfdNr, Zeilentyp, Bezeichnung, Menge, EP, GP, D"& _ 
                "ruckMenge, DruckEP, DruckGP, Einheit, Position, TextAusDatei, BildAusDatei, MWST"& _ 
                "Satz, IsPaketPos, IsUnterPos, ControlString, LohnEP, MaterialEP, LohnGP, Materia"& _ 
                "lGP, LohnGPRaw, MaterialGPRaw, InfoPreis, LohnMinEinzel, LohnMinGesamt, Bez1, Be"& _ 
                "z2, Bez3, Bez4, Bez5, Bez6, Bez7, Bez8, Bez9, Bez10, NichtDrucken, DruckLohnEP, "& _ 
                "DruckMaterialEP, ArtikelNummer, BestellNummer, IsBeschreibungsPos, Par35AnteilEP"& _ 
                ", Par35AnteilGP, Par35AnteilGPRaw, Listenpreis, Zeitstempel FROM dbo.TmpRegieDru"& _ 
                "cktabelle"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM [dbo].[TmpRegieDrucktabelle] WHERE ProgID = @ProgID"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM [dbo].[TmpRegieDrucktabelle] WHERE (([ProgID] = @ProgID) AND ([Vorgang"& _ 
                "Nr] = @VorgangNr))"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT ProgID, VorgangNr, SortID, LfdNr, Zeilentyp, Bezeichnung, Menge, EP, GP, D"& _ 
                "ruckMenge, DruckEP, DruckGP, Einheit, Position, TextAusDatei, BildAusDatei, MWST"& _ 
                "Satz, IsPaketPos, IsUnterPos, ControlString, LohnEP, MaterialEP, LohnGP, Materia"& _ 
                "lGP, LohnGPRaw, MaterialGPRaw, InfoPreis, LohnMinEinzel, LohnMinGesamt, Bez1, Be"& _ 
                "z2, Bez3, Bez4, Bez5, Bez6, Bez7, Bez8, Bez9, Bez10, NichtDrucken, DruckLohnEP, "& _ 
                "DruckMaterialEP, ArtikelNummer, BestellNummer, IsBeschreibungsPos, Par35AnteilEP"& _ 
                ", Par35AnteilGP, Par35AnteilGPRaw, Listenpreis, Zeitstempel FROM dbo.TmpRegieDr"& _ 
                "ucktabelle WHERE ProgID=@ProgID AND VorgangNr=@VorgangNr"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProgID", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ProgID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "VorgangNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable = New tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByProgID_VorgangNr(ByVal dataTable As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable, ByVal ProgID As String, ByVal VorgangNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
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
        Public Overloads Overridable Function GetDataByProgID_VorgangNr(ByVal ProgID As String, ByVal VorgangNr As String) As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Dim dataTable As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable = New tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblTmpRegieDrucktabelle) As Integer
            Return Me.Adapter.Update(dataSet, "TmpRegieDrucktabelle")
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
        Public Overloads Overridable Function Delete(ByVal Original_ProgID As String, ByVal Original_VorgangNr As String, ByVal Original_SortID As Integer, ByVal Original_Zeitstempel() As Byte) As Integer
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProgID,String)
            End If
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_SortID,Integer)
            If (Original_Zeitstempel Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Zeitstempel,Byte())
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
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal VorgangNr As String, ByVal SortID As Integer, ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Zeilentyp As String, ByVal Bezeichnung As String, ByVal Menge As Global.System.Nullable(Of Double), ByVal EP As Global.System.Nullable(Of Double), ByVal GP As Global.System.Nullable(Of Double), ByVal DruckMenge As String, ByVal DruckEP As String, ByVal DruckGP As String, ByVal Einheit As String, ByVal Position As String, ByVal TextAusDatei As String, ByVal BildAusDatei As String, ByVal MWSTSatz As Global.System.Nullable(Of Short), ByVal IsPaketPos As Global.System.Nullable(Of Boolean), ByVal IsUnterPos As Global.System.Nullable(Of Boolean), ByVal ControlString As String, ByVal LohnEP As Global.System.Nullable(Of Double), ByVal MaterialEP As Global.System.Nullable(Of Double), ByVal LohnGP As Global.System.Nullable(Of Double), ByVal MaterialGP As Global.System.Nullable(Of Double), ByVal LohnGPRaw As Global.System.Nullable(Of Double), ByVal MaterialGPRaw As Global.System.Nullable(Of Double), ByVal InfoPreis As String, ByVal LohnMinEinzel As Global.System.Nullable(Of Double), ByVal LohnMinGesamt As Global.System.Nullable(Of Double), ByVal Bez1 As String, ByVal Bez2 As String, ByVal Bez3 As String, ByVal Bez4 As String, ByVal Bez5 As String, ByVal Bez6 As String, ByVal Bez7 As String, ByVal Bez8 As String, ByVal Bez9 As String, ByVal Bez10 As String, ByVal NichtDrucken As Global.System.Nullable(Of Boolean), ByVal DruckLohnEP As Global.System.Nullable(Of Double), ByVal DruckMaterialEP As Global.System.Nullable(Of Double), ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal IsBeschreibungsPos As Global.System.Nullable(Of Boolean), ByVal Par35AnteilEP As Global.System.Nullable(Of Double), ByVal Par35AnteilGP As Global.System.Nullable(Of Double), ByVal Par35AnteilGPRaw As Global.System.Nullable(Of Double), ByVal Listenpreis As Global.System.Nullable(Of Double)) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(SortID,Integer)
            If (LfdNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdNr.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Zeilentyp Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Zeilentyp,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Bezeichnung,String)
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (EP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(EP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (GP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(GP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (DruckMenge Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(DruckMenge,String)
            End If
            If (DruckEP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DruckEP,String)
            End If
            If (DruckGP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(DruckGP,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Einheit,String)
            End If
            If (Position Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Position,String)
            End If
            If (TextAusDatei Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(TextAusDatei,String)
            End If
            If (BildAusDatei Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(BildAusDatei,String)
            End If
            If (MWSTSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(MWSTSatz.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (IsPaketPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(IsPaketPos.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (IsUnterPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(IsUnterPos.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (ControlString Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(ControlString,String)
            End If
            If (LohnEP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(LohnEP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (MaterialEP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(MaterialEP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (LohnGP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(LohnGP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (MaterialGP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(MaterialGP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (LohnGPRaw.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(LohnGPRaw.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (MaterialGPRaw.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(MaterialGPRaw.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (InfoPreis Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(InfoPreis,String)
            End If
            If (LohnMinEinzel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(LohnMinEinzel.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (LohnMinGesamt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(LohnMinGesamt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Bez1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Bez1,String)
            End If
            If (Bez2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Bez2,String)
            End If
            If (Bez3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Bez3,String)
            End If
            If (Bez4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Bez4,String)
            End If
            If (Bez5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Bez5,String)
            End If
            If (Bez6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Bez6,String)
            End If
            If (Bez7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Bez7,String)
            End If
            If (Bez8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Bez8,String)
            End If
            If (Bez9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Bez9,String)
            End If
            If (Bez10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(Bez10,String)
            End If
            If (NichtDrucken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(NichtDrucken.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (DruckLohnEP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(DruckLohnEP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (DruckMaterialEP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(DruckMaterialEP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(ArtikelNummer,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(BestellNummer,String)
            End If
            If (IsBeschreibungsPos.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(IsBeschreibungsPos.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilEP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Par35AnteilEP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilGP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Par35AnteilGP.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilGPRaw.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Par35AnteilGPRaw.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Listenpreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(Listenpreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal ProgID As String, ByVal VorgangNr As String, ByVal SortID As Integer, ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Zeilentyp As String, ByVal Bezeichnung As String, ByVal Menge As Global.System.Nullable(Of Double), ByVal EP As Global.System.Nullable(Of Double), ByVal GP As Global.System.Nullable(Of Double), ByVal DruckMenge As String, ByVal DruckEP As String, ByVal DruckGP As String, ByVal Einheit As String, ByVal Position As String, ByVal TextAusDatei As String, ByVal BildAusDatei As String, ByVal MWSTSatz As Global.System.Nullable(Of Short), ByVal IsPaketPos As Global.System.Nullable(Of Boolean), ByVal IsUnterPos As Global.System.Nullable(Of Boolean), ByVal ControlString As String, ByVal LohnEP As Global.System.Nullable(Of Double), ByVal MaterialEP As Global.System.Nullable(Of Double), ByVal LohnGP As Global.System.Nullable(Of Double), ByVal MaterialGP As Global.System.Nullable(Of Double), ByVal LohnGPRaw As Global.System.Nullable(Of Double), ByVal MaterialGPRaw As Global.System.Nullable(Of Double), ByVal InfoPreis As String, ByVal LohnMinEinzel As Global.System.Nullable(Of Double), ByVal LohnMinGesamt As Global.System.Nullable(Of Double), ByVal Bez1 As String, ByVal Bez2 As String, ByVal Bez3 As String, ByVal Bez4 As String, ByVal Bez5 As String, ByVal Bez6 As String, ByVal Bez7 As String, ByVal Bez8 As String, ByVal Bez9 As String, ByVal Bez10 As String, ByVal NichtDrucken As Global.System.Nullable(Of Boolean), ByVal DruckLohnEP As Global.System.Nullable(Of Double), ByVal DruckMaterialEP As Global.System.Nullable(Of Double), ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal IsBeschreibungsPos As Global.System.Nullable(Of Boolean), ByVal Par35AnteilEP As Global.System.Nullable(Of Double), ByVal Par35AnteilGP As Global.System.Nullable(Of Double), ByVal Par35AnteilGPRaw As Global.System.Nullable(Of Double), ByVal Listenpreis As Global.System.Nullable(Of Double), ByVal Original_ProgID As String, ByVal Original_VorgangNr As String, ByVal Original_SortID As Integer, ByVal Original_Zeitstempel() As Byte) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProgID,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SortID,Integer)
            If (LfdNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LfdNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Zeilentyp Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Zeilentyp,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Bezeichnung,String)
            End If
            If (Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (EP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(EP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (GP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(GP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (DruckMenge Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(DruckMenge,String)
            End If
            If (DruckEP Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(DruckEP,String)
            End If
            If (DruckGP Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(DruckGP,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Einheit,String)
            End If
            If (Position Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Position,String)
            End If
            If (TextAusDatei Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(TextAusDatei,String)
            End If
            If (BildAusDatei Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(BildAusDatei,String)
            End If
            If (MWSTSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(MWSTSatz.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (IsPaketPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(IsPaketPos.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (IsUnterPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(IsUnterPos.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (ControlString Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ControlString,String)
            End If
            If (LohnEP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(LohnEP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (MaterialEP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(MaterialEP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (LohnGP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(LohnGP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (MaterialGP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(MaterialGP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (LohnGPRaw.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(LohnGPRaw.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (MaterialGPRaw.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(MaterialGPRaw.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (InfoPreis Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(InfoPreis,String)
            End If
            If (LohnMinEinzel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(LohnMinEinzel.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (LohnMinGesamt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(LohnMinGesamt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Bez1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Bez1,String)
            End If
            If (Bez2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Bez2,String)
            End If
            If (Bez3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Bez3,String)
            End If
            If (Bez4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Bez4,String)
            End If
            If (Bez5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Bez5,String)
            End If
            If (Bez6 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Bez6,String)
            End If
            If (Bez7 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Bez7,String)
            End If
            If (Bez8 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Bez8,String)
            End If
            If (Bez9 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Bez9,String)
            End If
            If (Bez10 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Bez10,String)
            End If
            If (NichtDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(NichtDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (DruckLohnEP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(DruckLohnEP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (DruckMaterialEP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(DruckMaterialEP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(ArtikelNummer,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(BestellNummer,String)
            End If
            If (IsBeschreibungsPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(IsBeschreibungsPos.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilEP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Par35AnteilEP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilGP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Par35AnteilGP.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Par35AnteilGPRaw.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Par35AnteilGPRaw.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Listenpreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Listenpreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Original_ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProgID")
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_ProgID,String)
            End If
            If (Original_VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_VorgangNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_VorgangNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_SortID,Integer)
            If (Original_Zeitstempel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_Zeitstempel,Byte())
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
        Public Overloads Overridable Function Update(ByVal LfdNr As Global.System.Nullable(Of Integer), ByVal Zeilentyp As String, ByVal Bezeichnung As String, ByVal Menge As Global.System.Nullable(Of Double), ByVal EP As Global.System.Nullable(Of Double), ByVal GP As Global.System.Nullable(Of Double), ByVal DruckMenge As String, ByVal DruckEP As String, ByVal DruckGP As String, ByVal Einheit As String, ByVal Position As String, ByVal TextAusDatei As String, ByVal BildAusDatei As String, ByVal MWSTSatz As Global.System.Nullable(Of Short), ByVal IsPaketPos As Global.System.Nullable(Of Boolean), ByVal IsUnterPos As Global.System.Nullable(Of Boolean), ByVal ControlString As String, ByVal LohnEP As Global.System.Nullable(Of Double), ByVal MaterialEP As Global.System.Nullable(Of Double), ByVal LohnGP As Global.System.Nullable(Of Double), ByVal MaterialGP As Global.System.Nullable(Of Double), ByVal LohnGPRaw As Global.System.Nullable(Of Double), ByVal MaterialGPRaw As Global.System.Nullable(Of Double), ByVal InfoPreis As String, ByVal LohnMinEinzel As Global.System.Nullable(Of Double), ByVal LohnMinGesamt As Global.System.Nullable(Of Double), ByVal Bez1 As String, ByVal Bez2 As String, ByVal Bez3 As String, ByVal Bez4 As String, ByVal Bez5 As String, ByVal Bez6 As String, ByVal Bez7 As String, ByVal Bez8 As String, ByVal Bez9 As String, ByVal Bez10 As String, ByVal NichtDrucken As Global.System.Nullable(Of Boolean), ByVal DruckLohnEP As Global.System.Nullable(Of Double), ByVal DruckMaterialEP As Global.System.Nullable(Of Double), ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal IsBeschreibungsPos As Global.System.Nullable(Of Boolean), ByVal Par35AnteilEP As Global.System.Nullable(Of Double), ByVal Par35AnteilGP As Global.System.Nullable(Of Double), ByVal Par35AnteilGPRaw As Global.System.Nullable(Of Double), ByVal Listenpreis As Global.System.Nullable(Of Double), ByVal Original_ProgID As String, ByVal Original_VorgangNr As String, ByVal Original_SortID As Integer, ByVal Original_Zeitstempel() As Byte) As Integer
            Return Me.Update(Original_ProgID, Original_VorgangNr, Original_SortID, LfdNr, Zeilentyp, Bezeichnung, Menge, EP, GP, DruckMenge, DruckEP, DruckGP, Einheit, Position, TextAusDatei, BildAusDatei, MWSTSatz, IsPaketPos, IsUnterPos, ControlString, LohnEP, MaterialEP, LohnGP, MaterialGP, LohnGPRaw, MaterialGPRaw, InfoPreis, LohnMinEinzel, LohnMinGesamt, Bez1, Bez2, Bez3, Bez4, Bez5, Bez6, Bez7, Bez8, Bez9, Bez10, NichtDrucken, DruckLohnEP, DruckMaterialEP, ArtikelNummer, BestellNummer, IsBeschreibungsPos, Par35AnteilEP, Par35AnteilGP, Par35AnteilGPRaw, Listenpreis, Original_ProgID, Original_VorgangNr, Original_SortID, Original_Zeitstempel)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteByProgID(ByVal ProgID As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(1)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                command.Parameters(0).Value = CType(ProgID,String)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteByProgID_VorgangNr(ByVal ProgID As String, ByVal VorgangNr As String) As Integer
            Dim command As Global.System.Data.SqlClient.SqlCommand = Me.CommandCollection(2)
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                command.Parameters(0).Value = CType(ProgID,String)
            End If
            If (VorgangNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VorgangNr")
            Else
                command.Parameters(1).Value = CType(VorgangNr,String)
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
    End Class
    
End Namespace
