Option Strict Off
Option Explicit On

Namespace tblAuftrag_Pos_UnterPos_2TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Auftrag_Pos_UnterPos_2TableAdapter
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
            tableMapping.DataSetTable = "Auftrag_Pos_UnterPos_2"
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("LfdZaehler", "LfdZaehler")
            tableMapping.ColumnMappings.Add("SonstKey", "SonstKey")
            tableMapping.ColumnMappings.Add("LfdNummer", "LfdNummer")
            tableMapping.ColumnMappings.Add("Menge", "Menge")
            tableMapping.ColumnMappings.Add("EINHEIT", "EINHEIT")
            tableMapping.ColumnMappings.Add("Kennung", "Kennung")
            tableMapping.ColumnMappings.Add("KennungString", "KennungString")
            tableMapping.ColumnMappings.Add("LohnMinuten", "LohnMinuten")
            tableMapping.ColumnMappings.Add("PreisProLohnMinute", "PreisProLohnMinute")
            tableMapping.ColumnMappings.Add("Gemeinkosten", "Gemeinkosten")
            tableMapping.ColumnMappings.Add("LohngebKosten", "LohngebKosten")
            tableMapping.ColumnMappings.Add("AuslösungProStd", "AuslösungProStd")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("ArtikelNummer", "ArtikelNummer")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("MATCHCODE", "MATCHCODE")
            tableMapping.ColumnMappings.Add("EP", "EP")
            tableMapping.ColumnMappings.Add("PrBrutto", "PrBrutto")
            tableMapping.ColumnMappings.Add("ZuschlagGruppe", "ZuschlagGruppe")
            tableMapping.ColumnMappings.Add("ZuschlagAufLohnMatBeides", "ZuschlagAufLohnMatBeides")
            tableMapping.ColumnMappings.Add("ZuschlagNormAltEvtlKennung", "ZuschlagNormAltEvtlKennung")
            tableMapping.ColumnMappings.Add("Multi", "Multi")
            tableMapping.ColumnMappings.Add("Kurz", "Kurz")
            tableMapping.ColumnMappings.Add("Langtext", "Langtext")
            tableMapping.ColumnMappings.Add("Lagerware", "Lagerware")
            tableMapping.ColumnMappings.Add("LohnMinutenEigen", "LohnMinutenEigen")
            tableMapping.ColumnMappings.Add("LohnMinutenFremd", "LohnMinutenFremd")
            tableMapping.ColumnMappings.Add("MinutenWahl", "MinutenWahl")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("Zeilentyp", "Zeilentyp")
            tableMapping.ColumnMappings.Add("Para35Anteil", "Para35Anteil")
            tableMapping.ColumnMappings.Add("UPosLfdZaehler", "UPosLfdZaehler")
            tableMapping.ColumnMappings.Add("MWSTID", "MWSTID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Auftrag_Pos_UnterPos_2"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @Original_AuftragNr) AND (Statu"& _ 
                "s = @Original_Status) AND (LfdZaehler = @Original_LfdZaehler) AND (SonstKey = @Or"& _ 
                "iginal_SonstKey) AND (LfdNummer = @Original_LfdNummer)"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4,Global.System.Data.ParameterDirection.Input,0,0,"LfdZaehler",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"LfdNummer",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_Pos_UnterPos_2] ([AuftragNr], [Status], [LfdZaehler], [SonstK"& _ 
                "ey], [LfdNummer], [Menge], [EINHEIT], [Kennung], [KennungString], [LohnMinuten],"& _ 
                " [PreisProLohnMinute], [Gemeinkosten], [LohngebKosten], [AuslösungProStd], [HKZ]"& _ 
                ", [ArtikelNummer], [BestellNummer], [MATCHCODE], [EP], [PrBrutto], [ZuschlagGrupp"& _ 
                "e], [ZuschlagAufLohnMatBeides], [ZuschlagNormAltEvtlKennung], [Multi], [Kurz], [L"& _ 
                "angtext], [Lagerware], [LohnMinutenEigen], [LohnMinutenFremd], [MinutenWahl], [Z"& _ 
                "eilentyp], [Para35Anteil], [UPosLfdZaehler], [MWSTID]) VALUES (@AuftragNr, @Statu"& _ 
                "s, @LfdZaehler, @SonstKey, @LfdNummer, @Menge, @EINHEIT, @Kennung, @KennungStrin"& _ 
                "g, @LohnMinuten, @PreisProLohnMinute, @Gemeinkosten, @LohngebKosten, @AuslösungP"& _ 
                "roStd, @HKZ, @ArtikelNummer, @BestellNummer, @MATCHCODE, @EP, @PrBrutto, @Zuschl"& _ 
                "agGruppe, @ZuschlagAufLohnMatBeides, @ZuschlagNormAltEvtlKennung, @Multi, @Kurz,"& _ 
                " @Langtext, @Lagerware, @LohnMinutenEigen, @LohnMinutenFremd, @MinutenWahl, @Zei"& _ 
                "lentyp, @Para35Anteil, @UPosLfdZaehler, @MWSTID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, Status, LfdZaehler, So"& _ 
                "nstKey, LfdNummer, Menge, EINHEIT, Kennung, KennungString, LohnMinuten, PreisProL"& _ 
                "ohnMinute, Gemeinkosten, LohngebKosten, AuslösungProStd, HKZ, ArtikelNummer, Bes"& _ 
                "tellNummer, MATCHCODE, EP, PrBrutto, ZuschlagGruppe, ZuschlagAufLohnMatBeides, Zu"& _ 
                "schlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEigen, Loh"& _ 
                "nMinutenFremd, MinutenWahl, Zeitmarke, Zeilentyp, Para35Anteil, UPosLfdZaehler, M"& _ 
                "WSTID FROM Auftrag_Pos_UnterPos_2 WHERE (AuftragNr = @AuftragNr) AND (LfdNummer ="& _ 
                " @LfdNummer) AND (LfdZaehler = @LfdZaehler) AND (SonstKey = @SonstKey) AND (Statu"& _ 
                "s = @Status)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0,Global.System.Data.ParameterDirection.Input,0,0,"LfdZaehler",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"LfdNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"Menge",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EINHEIT", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"EINHEIT",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"Kennung",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"KennungString",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinuten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProLohnMinute", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"PreisProLohnMinute",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"Gemeinkosten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebKosten", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"LohngebKosten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStd", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"AuslösungProStd",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"HKZ",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"ArtikelNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"BestellNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MATCHCODE", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"MATCHCODE",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"EP",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrBrutto", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"PrBrutto",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagGruppe", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagGruppe",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagAufLohnMatBeides", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagAufLohnMatBeides",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagNormAltEvtlKennung", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagNormAltEvtlKennung",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"Multi",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz", Global.System.Data.SqlDbType.Text, 0,Global.System.Data.ParameterDirection.Input,0,0,"Kurz",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 0,Global.System.Data.ParameterDirection.Input,0,0,"Langtext",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lagerware", Global.System.Data.SqlDbType.Bit, 0,Global.System.Data.ParameterDirection.Input,0,0,"Lagerware",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenEigen", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinutenEigen",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenFremd", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinutenFremd",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinutenWahl", Global.System.Data.SqlDbType.VarChar, 0,Global.System.Data.ParameterDirection.Input,0,0,"MinutenWahl",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.SmallInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"Zeilentyp",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0,Global.System.Data.ParameterDirection.Input,0,0,"Para35Anteil",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdZaehler", Global.System.Data.SqlDbType.Int, 0,Global.System.Data.ParameterDirection.Input,0,0,"UPosLfdZaehler",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTID", Global.System.Data.SqlDbType.TinyInt, 0,Global.System.Data.ParameterDirection.Input,0,0,"MWSTID",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Auftrag_Pos_UnterPos_2"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                AuftragNr = @AuftragNr, Status = @Sta"& _ 
                "tus, LfdZaehler = @LfdZaehler, SonstKey = @SonstKey, LfdNummer = @LfdNummer, Men"& _ 
                "ge = @Menge, EINHEIT = @EINHEIT, Kennung = @Kennung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                   "& _ 
                "      KennungString = @KennungString, LohnMinuten = @LohnMinuten, PreisProLohnMinute"& _ 
                " = @PreisProLohnMinute, Gemeinkosten = @Gemeinkosten, LohngebKosten = @LohngebKos"& _ 
                "ten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AuslösungProStd = @AuslösungProStd, HKZ = @HKZ,"& _ 
                " ArtikelNummer = @ArtikelNummer, BestellNummer = @BestellNummer, MATCHCODE = @MAT"& _ 
                "CHCODE, EP = @EP, PrBrutto = @PrBrutto, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "& _ 
                "         ZuschlagGruppe = @ZuschlagGruppe, ZuschlagAufLohnMatBeides = @ZuschlagAufLoh"& _ 
                "nMatBeides, ZuschlagNormAltEvtlKennung = @ZuschlagNormAltEvtlKennung, Multi = @Mu"& _ 
                "lti, Kurz = @Kurz, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Langtext = @Langtext, Lagerware = @Lagerware,"& _ 
                " LohnMinutenEigen = @LohnMinutenEigen, LohnMinutenFremd = @LohnMinutenFremd, Min"& _ 
                "utenWahl = @MinutenWahl, Zeilentyp = @Zeilentyp, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " Para35Anteil = @Para35Anteil, UPosLfdZaehler = @UPosLfdZaehler, MWSTID = @MWSTID"& _ 
                Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @Original_AuftragNr) AND (Status = @Origin"& _ 
                "al_Status) AND (LfdZaehler = @Original_LfdZaehler) AND (SonstKey = @Original_Sons"& _ 
                "tKey) AND (LfdNummer = @Original_LfdNummer); "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, Status, LfdZaehle"& _ 
                "r, SonstKey, LfdNummer, Menge, EINHEIT, Kennung, KennungString, LohnMinuten, Prei"& _ 
                "sProLohnMinute, Gemeinkosten, LohngebKosten, AuslösungProStd, HKZ, ArtikelNummer,"& _ 
                " BestellNummer, MATCHCODE, EP, PrBrutto, ZuschlagGruppe, ZuschlagAufLohnMatBeide"& _ 
                "s, ZuschlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEige"& _ 
                "n, LohnMinutenFremd, MinutenWahl, Zeitmarke, Zeilentyp, Para35Anteil, UPosLfdZaeh"& _ 
                "ler, MWSTID FROM Auftrag_Pos_UnterPos_2 WHERE (AuftragNr = @AuftragNr) AND (LfdNu"& _ 
                "mmer = @LfdNummer) AND (LfdZaehler = @LfdZaehler) AND (SonstKey = @SonstKey) AND "& _ 
                "(Status = @Status)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4,Global.System.Data.ParameterDirection.Input,0,0,"LfdZaehler",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"LfdNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Menge", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"Menge",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EINHEIT", Global.System.Data.SqlDbType.VarChar, 4,Global.System.Data.ParameterDirection.Input,0,0,"EINHEIT",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Kennung",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"KennungString",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinuten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProLohnMinute", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"PreisProLohnMinute",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"Gemeinkosten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebKosten", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"LohngebKosten",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStd", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"AuslösungProStd",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4,Global.System.Data.ParameterDirection.Input,0,0,"HKZ",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 15,Global.System.Data.ParameterDirection.Input,0,0,"ArtikelNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15,Global.System.Data.ParameterDirection.Input,0,0,"BestellNummer",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MATCHCODE", Global.System.Data.SqlDbType.VarChar, 15,Global.System.Data.ParameterDirection.Input,0,0,"MATCHCODE",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"EP",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PrBrutto", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"PrBrutto",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagGruppe", Global.System.Data.SqlDbType.VarChar, 3,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagGruppe",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagAufLohnMatBeides", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagAufLohnMatBeides",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagNormAltEvtlKennung", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"ZuschlagNormAltEvtlKennung",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"Multi",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz", Global.System.Data.SqlDbType.Text, 2147483647,Global.System.Data.ParameterDirection.Input,0,0,"Kurz",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.Text, 2147483647,Global.System.Data.ParameterDirection.Input,0,0,"Langtext",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lagerware", Global.System.Data.SqlDbType.Bit, 1,Global.System.Data.ParameterDirection.Input,0,0,"Lagerware",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenEigen", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinutenEigen",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenFremd", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"LohnMinutenFremd",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinutenWahl", Global.System.Data.SqlDbType.VarChar, 5,Global.System.Data.ParameterDirection.Input,0,0,"MinutenWahl",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zeilentyp", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Zeilentyp",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 8,Global.System.Data.ParameterDirection.Input,0,0,"Para35Anteil",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UPosLfdZaehler", Global.System.Data.SqlDbType.Int, 4,Global.System.Data.ParameterDirection.Input,0,0,"UPosLfdZaehler",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTID", Global.System.Data.SqlDbType.TinyInt, 1,Global.System.Data.ParameterDirection.Input,0,0,"MWSTID",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4,Global.System.Data.ParameterDirection.Input,0,0,"LfdZaehler",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdNummer", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"LfdNummer",Global.System.Data.DataRowVersion.Original,false,Nothing,"","",""))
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        AuftragNr, Status, LfdZaehler, SonstKey, LfdNummer, Menge, EINHEIT,"& _ 
                " Kennung, KennungString, LohnMinuten, PreisProLohnMinute, Gemeinkosten, LohngebKo"& _ 
                "sten, AuslösungProStd, HKZ, ArtikelNummer, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " BestellNummer, MATCHCODE, EP, PrBrutto, ZuschlagGruppe, ZuschlagAufLohnMatBeides"& _ 
                ", ZuschlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEigen,"& _ 
                " LohnMinutenFremd, MinutenWahl, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " Zeitmarke, Zeilentyp, Para35Anteil, UPosLfdZaehler, MWSTID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftra"& _ 
                "g_Pos_UnterPos_2"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ArtikelNummer, AuftragNr, AuslösungProStd, BestellNummer, EINHEIT, EP, Gem"& _ 
                "einkosten, HKZ, Kennung, KennungString, Kurz, Lagerware, Langtext, LfdNummer, Lfd"& _ 
                "Zaehler, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MATCHCO"& _ 
                "DE, MWSTID, Menge, MinutenWahl, Multi, Para35Anteil, PrBrutto, PreisProLohnMinute"& _ 
                ", SonstKey, Status, UPosLfdZaehler, Zeilentyp, Zeitmarke, ZuschlagAufLohnMatBeid"& _ 
                "es, ZuschlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Pos_UnterPos_2 WHERE"& _ 
                " (AuftragNr = @AuftragNr) AND (Status = @AuftragStatus) AND (SonstKey = @SonstKe"& _ 
                "y) ORDER BY LfdZaehler, LfdNummer"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ArtikelNummer, AuftragNr, AuslösungProStd, BestellNummer, EINHEIT, EP, Gem"& _ 
                "einkosten, HKZ, Kennung, KennungString, Kurz, Lagerware, Langtext, LfdNummer, Lfd"& _ 
                "Zaehler, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MATCHCO"& _ 
                "DE, MWSTID, Menge, MinutenWahl, Multi, Para35Anteil, PrBrutto, PreisProLohnMinute"& _ 
                ", SonstKey, Status, UPosLfdZaehler, Zeilentyp, Zeitmarke, ZuschlagAufLohnMatBeid"& _ 
                "es, ZuschlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Pos_UnterPos_2 WHERE"& _ 
                " (AuftragNr = @AuftragNr) AND (Status = @AuftragStatus) AND (SonstKey = @SonstKe"& _ 
                "y) AND (LfdZaehler = @LfdZaehler)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"AuftragNr",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragStatus", Global.System.Data.SqlDbType.SmallInt, 2,Global.System.Data.ParameterDirection.Input,0,0,"Status",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 10,Global.System.Data.ParameterDirection.Input,0,0,"SonstKey",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4,Global.System.Data.ParameterDirection.Input,0,0,"LfdZaehler",Global.System.Data.DataRowVersion.Current,false,Nothing,"","",""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable = New tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String) As Integer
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
        Public Overloads Overridable Function GetDataBy(ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String) As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable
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
            Dim dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable = New tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_Status_SonstKey_LfdZaehler(ByVal dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable, ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String, ByVal LfdZaehler As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(LfdZaehler,Integer)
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
        Public Overloads Overridable Function GetDataByAuftragNr_Status_SonstKey_LfdZaehler(ByVal AuftragNr As String, ByVal AuftragStatus As Short, ByVal SonstKey As String, ByVal LfdZaehler As Integer) As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(LfdZaehler,Integer)
            Dim dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable = New tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag_Pos_UnterPos_2) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag_Pos_UnterPos_2")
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
        Public Overloads Overridable Function Delete(ByVal Original_AuftragNr As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As Short) As Integer
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Status,Short)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_LfdZaehler,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_LfdNummer,Short)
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
        Public Overloads Overridable Function Insert(ByVal AuftragNr As String, ByVal Status As Short, ByVal LfdZaehler As Integer, ByVal SonstKey As String, ByVal LfdNummer As Short, ByVal Menge As Global.System.Nullable(Of Double), ByVal EINHEIT As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal KennungString As String, ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal PreisProLohnMinute As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Double, ByVal LohngebKosten As Double, ByVal AuslösungProStd As Double, ByVal HKZ As String, ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal MATCHCODE As String, ByVal EP As Double, ByVal PrBrutto As Global.System.Nullable(Of Double), ByVal ZuschlagGruppe As String, ByVal ZuschlagAufLohnMatBeides As Global.System.Nullable(Of Short), ByVal ZuschlagNormAltEvtlKennung As Global.System.Nullable(Of Short), ByVal Multi As Double, ByVal Kurz As String, ByVal Langtext As String, ByVal Lagerware As Global.System.Nullable(Of Boolean), ByVal LohnMinutenEigen As Global.System.Nullable(Of Double), ByVal LohnMinutenFremd As Global.System.Nullable(Of Double), ByVal MinutenWahl As String, ByVal Zeilentyp As Global.System.Nullable(Of Short), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal UPosLfdZaehler As Integer, ByVal MWSTID As Byte) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Status,Short)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(LfdNummer,Short)
            If (Menge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (EINHEIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(EINHEIT,String)
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Kennung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (KennungString Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(KennungString,String)
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (PreisProLohnMinute.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PreisProLohnMinute.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(Gemeinkosten,Double)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(LohngebKosten,Double)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(AuslösungProStd,Double)
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(HKZ,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(ArtikelNummer,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(BestellNummer,String)
            End If
            If (MATCHCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(MATCHCODE,String)
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(EP,Double)
            If (PrBrutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(PrBrutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(ZuschlagGruppe,String)
            End If
            If (ZuschlagAufLohnMatBeides.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(ZuschlagAufLohnMatBeides.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagNormAltEvtlKennung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(ZuschlagNormAltEvtlKennung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(Multi,Double)
            If (Kurz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Kurz,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Langtext,String)
            End If
            If (Lagerware.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Lagerware.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenEigen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(LohnMinutenEigen.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenFremd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(LohnMinutenFremd.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (MinutenWahl Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(MinutenWahl,String)
            End If
            If (Zeilentyp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Zeilentyp.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(UPosLfdZaehler,Integer)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(MWSTID,Byte)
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
        Public Overloads Overridable Function Update(ByVal AuftragNr As String, ByVal Status As Short, ByVal LfdZaehler As Integer, ByVal SonstKey As String, ByVal LfdNummer As Short, ByVal Menge As Global.System.Nullable(Of Double), ByVal EINHEIT As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal KennungString As String, ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal PreisProLohnMinute As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Double, ByVal LohngebKosten As Double, ByVal AuslösungProStd As Double, ByVal HKZ As String, ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal MATCHCODE As String, ByVal EP As Double, ByVal PrBrutto As Global.System.Nullable(Of Double), ByVal ZuschlagGruppe As String, ByVal ZuschlagAufLohnMatBeides As Global.System.Nullable(Of Short), ByVal ZuschlagNormAltEvtlKennung As Global.System.Nullable(Of Short), ByVal Multi As Double, ByVal Kurz As String, ByVal Langtext As String, ByVal Lagerware As Global.System.Nullable(Of Boolean), ByVal LohnMinutenEigen As Global.System.Nullable(Of Double), ByVal LohnMinutenFremd As Global.System.Nullable(Of Double), ByVal MinutenWahl As String, ByVal Zeilentyp As Global.System.Nullable(Of Short), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal UPosLfdZaehler As Integer, ByVal MWSTID As Byte, ByVal Original_AuftragNr As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As Short) As Integer
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Status,Short)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LfdZaehler,Integer)
            If (SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LfdNummer,Short)
            If (Menge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Menge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (EINHEIT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(EINHEIT,String)
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Kennung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (KennungString Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(KennungString,String)
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (PreisProLohnMinute.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(PreisProLohnMinute.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Gemeinkosten,Double)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(LohngebKosten,Double)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(AuslösungProStd,Double)
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(HKZ,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(ArtikelNummer,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(BestellNummer,String)
            End If
            If (MATCHCODE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(MATCHCODE,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(EP,Double)
            If (PrBrutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(PrBrutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ZuschlagGruppe,String)
            End If
            If (ZuschlagAufLohnMatBeides.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(ZuschlagAufLohnMatBeides.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagNormAltEvtlKennung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(ZuschlagNormAltEvtlKennung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Multi,Double)
            If (Kurz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Kurz,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Langtext,String)
            End If
            If (Lagerware.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Lagerware.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenEigen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(LohnMinutenEigen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenFremd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(LohnMinutenFremd.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (MinutenWahl Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(MinutenWahl,String)
            End If
            If (Zeilentyp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Zeilentyp.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(UPosLfdZaehler,Integer)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(MWSTID,Byte)
            If (Original_AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_AuftragNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_AuftragNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Status,Short)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_LfdZaehler,Integer)
            If (Original_SonstKey Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_SonstKey")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_SonstKey,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_LfdNummer,Short)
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
        Public Overloads Overridable Function Update(ByVal Menge As Global.System.Nullable(Of Double), ByVal EINHEIT As String, ByVal Kennung As Global.System.Nullable(Of Short), ByVal KennungString As String, ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal PreisProLohnMinute As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Double, ByVal LohngebKosten As Double, ByVal AuslösungProStd As Double, ByVal HKZ As String, ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal MATCHCODE As String, ByVal EP As Double, ByVal PrBrutto As Global.System.Nullable(Of Double), ByVal ZuschlagGruppe As String, ByVal ZuschlagAufLohnMatBeides As Global.System.Nullable(Of Short), ByVal ZuschlagNormAltEvtlKennung As Global.System.Nullable(Of Short), ByVal Multi As Double, ByVal Kurz As String, ByVal Langtext As String, ByVal Lagerware As Global.System.Nullable(Of Boolean), ByVal LohnMinutenEigen As Global.System.Nullable(Of Double), ByVal LohnMinutenFremd As Global.System.Nullable(Of Double), ByVal MinutenWahl As String, ByVal Zeilentyp As Global.System.Nullable(Of Short), ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal UPosLfdZaehler As Integer, ByVal MWSTID As Byte, ByVal Original_AuftragNr As String, ByVal Original_Status As Short, ByVal Original_LfdZaehler As Integer, ByVal Original_SonstKey As String, ByVal Original_LfdNummer As Short) As Integer
            Return Me.Update(Original_AuftragNr, Original_Status, Original_LfdZaehler, Original_SonstKey, Original_LfdNummer, Menge, EINHEIT, Kennung, KennungString, LohnMinuten, PreisProLohnMinute, Gemeinkosten, LohngebKosten, AuslösungProStd, HKZ, ArtikelNummer, BestellNummer, MATCHCODE, EP, PrBrutto, ZuschlagGruppe, ZuschlagAufLohnMatBeides, ZuschlagNormAltEvtlKennung, Multi, Kurz, Langtext, Lagerware, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zeilentyp, Para35Anteil, UPosLfdZaehler, MWSTID, Original_AuftragNr, Original_Status, Original_LfdZaehler, Original_SonstKey, Original_LfdNummer)
        End Function
        
        Public Sub New(ByVal Con As Global.System.Data.SqlClient.SqlConnection)
            Me.New
            Me.Connection = Con
        End Sub
    End Class
    
End Namespace
