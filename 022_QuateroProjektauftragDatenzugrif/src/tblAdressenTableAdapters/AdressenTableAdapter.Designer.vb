Namespace tblAdressenTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class AdressenTableAdapter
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
            tableMapping.DataSetTable = "Adressen"
            tableMapping.ColumnMappings.Add("AdressID", "AdressID")
            tableMapping.ColumnMappings.Add("Gruppe", "Gruppe")
            tableMapping.ColumnMappings.Add("Nummer", "Nummer")
            tableMapping.ColumnMappings.Add("SuchName", "SuchName")
            tableMapping.ColumnMappings.Add("UnterGruppe", "UnterGruppe")
            tableMapping.ColumnMappings.Add("Anrede", "Anrede")
            tableMapping.ColumnMappings.Add("Name1", "Name1")
            tableMapping.ColumnMappings.Add("Name2", "Name2")
            tableMapping.ColumnMappings.Add("Straße", "Straße")
            tableMapping.ColumnMappings.Add("Land", "Land")
            tableMapping.ColumnMappings.Add("PLZ", "PLZ")
            tableMapping.ColumnMappings.Add("Ort", "Ort")
            tableMapping.ColumnMappings.Add("Telefon", "Telefon")
            tableMapping.ColumnMappings.Add("Fax", "Fax")
            tableMapping.ColumnMappings.Add("eMail", "eMail")
            tableMapping.ColumnMappings.Add("Handy", "Handy")
            tableMapping.ColumnMappings.Add("Briefanrede", "Briefanrede")
            tableMapping.ColumnMappings.Add("zuHänden", "zuHänden")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            tableMapping.ColumnMappings.Add("SonderBemerkung", "SonderBemerkung")
            tableMapping.ColumnMappings.Add("Anlagedatum", "Anlagedatum")
            tableMapping.ColumnMappings.Add("Markiert", "Markiert")
            tableMapping.ColumnMappings.Add("BankName", "BankName")
            tableMapping.ColumnMappings.Add("BLZ", "BLZ")
            tableMapping.ColumnMappings.Add("BankKontoNummer", "BankKontoNummer")
            tableMapping.ColumnMappings.Add("KontoInhaber", "KontoInhaber")
            tableMapping.ColumnMappings.Add("Bankeinzung", "Bankeinzung")
            tableMapping.ColumnMappings.Add("Bonität", "Bonität")
            tableMapping.ColumnMappings.Add("Bearbeiter", "Bearbeiter")
            tableMapping.ColumnMappings.Add("Rabatt", "Rabatt")
            tableMapping.ColumnMappings.Add("Zahlungsfrist", "Zahlungsfrist")
            tableMapping.ColumnMappings.Add("Skontofrist", "Skontofrist")
            tableMapping.ColumnMappings.Add("Skonto", "Skonto")
            tableMapping.ColumnMappings.Add("Regie_Zahlungsfrist", "Regie_Zahlungsfrist")
            tableMapping.ColumnMappings.Add("Regie_Skontofrist", "Regie_Skontofrist")
            tableMapping.ColumnMappings.Add("Regie_Skonto", "Regie_Skonto")
            tableMapping.ColumnMappings.Add("Mahnen", "Mahnen")
            tableMapping.ColumnMappings.Add("PreisGruppe", "PreisGruppe")
            tableMapping.ColumnMappings.Add("Stundenlohn", "Stundenlohn")
            tableMapping.ColumnMappings.Add("LohnkostenProStunde", "LohnkostenProStunde")
            tableMapping.ColumnMappings.Add("VerrechnungssatzProStunde", "VerrechnungssatzProStunde")
            tableMapping.ColumnMappings.Add("FibuKontonummer", "FibuKontonummer")
            tableMapping.ColumnMappings.Add("Währungskennzeichen", "Währungskennzeichen")
            tableMapping.ColumnMappings.Add("Rechnungskopien", "Rechnungskopien")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("Fahrtzone", "Fahrtzone")
            tableMapping.ColumnMappings.Add("GegenKonto", "GegenKonto")
            tableMapping.ColumnMappings.Add("MwSt", "MwSt")
            tableMapping.ColumnMappings.Add("MwStSatz", "MwStSatz")
            tableMapping.ColumnMappings.Add("SchlussTextNummer", "SchlussTextNummer")
            tableMapping.ColumnMappings.Add("ProvisionsSatz", "ProvisionsSatz")
            tableMapping.ColumnMappings.Add("Breitengrad", "Breitengrad")
            tableMapping.ColumnMappings.Add("Langengrad", "Langengrad")
            tableMapping.ColumnMappings.Add("VertretenDurch", "VertretenDurch")
            tableMapping.ColumnMappings.Add("Name3", "Name3")
            tableMapping.ColumnMappings.Add("Website", "Website")
            tableMapping.ColumnMappings.Add("IBAN", "IBAN")
            tableMapping.ColumnMappings.Add("BIC", "BIC")
            tableMapping.ColumnMappings.Add("UStIdNr", "UStIdNr")
            tableMapping.ColumnMappings.Add("Mandatsnummer", "Mandatsnummer")
            tableMapping.ColumnMappings.Add("MandatsDatum", "MandatsDatum")
            tableMapping.ColumnMappings.Add("Lastschriftsequenz", "Lastschriftsequenz")
            tableMapping.ColumnMappings.Add("GläubigerIDLieferant", "GläubigerIDLieferant")
            tableMapping.ColumnMappings.Add("ZahlTextNummer", "ZahlTextNummer")
            tableMapping.ColumnMappings.Add("Meldung", "Meldung")
            tableMapping.ColumnMappings.Add("ZahlzielZuMonatsende", "ZahlzielZuMonatsende")
            tableMapping.ColumnMappings.Add("SkontozielZuMonatsende", "SkontozielZuMonatsende")
            tableMapping.ColumnMappings.Add("Regie_ZahlzielZuMonatsende", "Regie_ZahlzielZuMonatsende")
            tableMapping.ColumnMappings.Add("Regie_SkontozielZuMonatsende", "Regie_SkontozielZuMonatsende")
            tableMapping.ColumnMappings.Add("VKKalkulationsFaktor", "VKKalkulationsFaktor")
            tableMapping.ColumnMappings.Add("VKKalkulationsTyp", "VKKalkulationsTyp")
            tableMapping.ColumnMappings.Add("BankeinzugNurWartungsrechnung", "BankeinzugNurWartungsrechnung")
            tableMapping.ColumnMappings.Add("BreitengradLangengradCheckSumme", "BreitengradLangengradCheckSumme")
            tableMapping.ColumnMappings.Add("Steuernummer", "Steuernummer")
            tableMapping.ColumnMappings.Add("DSGVO_Vom", "DSGVO_Vom")
            tableMapping.ColumnMappings.Add("Terminart", "Terminart")
            tableMapping.ColumnMappings.Add("ArbeitszeitArt", "ArbeitszeitArt")
            tableMapping.ColumnMappings.Add("Meldung2", "Meldung2")
            tableMapping.ColumnMappings.Add("RechnungsMail", "RechnungsMail")
            tableMapping.ColumnMappings.Add("UnsereAdressNr", "UnsereAdressNr")
            tableMapping.ColumnMappings.Add("ElektronRechArt", "ElektronRechArt")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Adressen] WHERE (([Gruppe] = @Original_Gruppe) AND ([Nummer] = @Orig"& _ 
                "inal_Nummer) AND ((@IsNull_Zeitmarke = 1 AND [Zeitmarke] IS NULL) OR ([Zeitmarke"& _ 
                "] = @Original_Zeitmarke)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Gruppe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Adressen] ([Gruppe], [Nummer], [SuchName], [UnterGruppe], [Anrede], "& _ 
                "[Name1], [Name2], [Straße], [Land], [PLZ], [Ort], [Telefon], [Fax], [eMail], [Ha"& _ 
                "ndy], [Briefanrede], [zuHänden], [Bemerkung], [SonderBemerkung], [Anlagedatum], "& _ 
                "[Markiert], [BankName], [BLZ], [BankKontoNummer], [KontoInhaber], [Bankeinzung],"& _ 
                " [Bonität], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist], [Skonto], [R"& _ 
                "egie_Zahlungsfrist], [Regie_Skontofrist], [Regie_Skonto], [Mahnen], [PreisGruppe"& _ 
                "], [Stundenlohn], [LohnkostenProStunde], [VerrechnungssatzProStunde], [FibuKonto"& _ 
                "nummer], [Währungskennzeichen], [Rechnungskopien], [Fahrtzone], [GegenKonto], [M"& _ 
                "wSt], [MwStSatz], [SchlussTextNummer], [ProvisionsSatz], [Breitengrad], [Langeng"& _ 
                "rad], [VertretenDurch], [Name3], [Website], [IBAN], [BIC], [UStIdNr], [Mandatsnum"& _ 
                "mer], [MandatsDatum], [Lastschriftsequenz], [GläubigerIDLieferant], [ZahlTextNum"& _ 
                "mer], [Meldung], [ZahlzielZuMonatsende], [SkontozielZuMonatsende], [Regie_Zahlzi"& _ 
                "elZuMonatsende], [Regie_SkontozielZuMonatsende], [VKKalkulationsFaktor], [VKKalk"& _ 
                "ulationsTyp], [BankeinzugNurWartungsrechnung], [BreitengradLangengradCheckSumme]"& _ 
                ", [Steuernummer], [DSGVO_Vom], [Terminart], [ArbeitszeitArt], [Meldung2], [Rechn"& _ 
                "ungsMail], [UnsereAdressNr], [ElektronRechArt]) VALUES (@Gruppe, @Nummer, @SuchN"& _ 
                "ame, @UnterGruppe, @Anrede, @Name1, @Name2, @Straße, @Land, @PLZ, @Ort, @Telefon"& _ 
                ", @Fax, @eMail, @Handy, @Briefanrede, @zuHänden, @Bemerkung, @SonderBemerkung, @"& _ 
                "Anlagedatum, @Markiert, @BankName, @BLZ, @BankKontoNummer, @KontoInhaber, @Banke"& _ 
                "inzung, @Bonität, @Bearbeiter, @Rabatt, @Zahlungsfrist, @Skontofrist, @Skonto, @"& _ 
                "Regie_Zahlungsfrist, @Regie_Skontofrist, @Regie_Skonto, @Mahnen, @PreisGruppe, @"& _ 
                "Stundenlohn, @LohnkostenProStunde, @VerrechnungssatzProStunde, @FibuKontonummer,"& _ 
                " @Währungskennzeichen, @Rechnungskopien, @Fahrtzone, @GegenKonto, @MwSt, @MwStSa"& _ 
                "tz, @SchlussTextNummer, @ProvisionsSatz, @Breitengrad, @Langengrad, @VertretenDu"& _ 
                "rch, @Name3, @Website, @IBAN, @BIC, @UStIdNr, @Mandatsnummer, @MandatsDatum, @Las"& _ 
                "tschriftsequenz, @GläubigerIDLieferant, @ZahlTextNummer, @Meldung, @ZahlzielZuMo"& _ 
                "natsende, @SkontozielZuMonatsende, @Regie_ZahlzielZuMonatsende, @Regie_Skontoziel"& _ 
                "ZuMonatsende, @VKKalkulationsFaktor, @VKKalkulationsTyp, @BankeinzugNurWartungsr"& _ 
                "echnung, @BreitengradLangengradCheckSumme, @Steuernummer, @DSGVO_Vom, @Terminart"& _ 
                ", @ArbeitszeitArt, @Meldung2, @RechnungsMail, @UnsereAdressNr, @ElektronRechArt)"& _ 
                ";"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Adr"& _ 
                "essID, Gruppe, Nummer, SuchName, UnterGruppe, Anrede, Name1, Name2, Straße, Land"& _ 
                ", PLZ, Ort, Telefon, Fax, eMail, Handy, Briefanrede, zuHänden, Bemerkung, SonderB"& _ 
                "emerkung, Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoInhaber, Ba"& _ 
                "nkeinzung, Bonität, Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Skonto, Regie"& _ 
                "_Zahlungsfrist, Regie_Skontofrist, Regie_Skonto, Mahnen, PreisGruppe, Stundenlohn"& _ 
                ", LohnkostenProStunde, VerrechnungssatzProStunde, FibuKontonummer, Währungskennz"& _ 
                "eichen, Rechnungskopien, Zeitmarke, Fahrtzone, GegenKonto, MwSt, MwStSatz, Schlus"& _ 
                "sTextNummer, ProvisionsSatz, Breitengrad, Langengrad, VertretenDurch, Name3, Webs"& _ 
                "ite, IBAN, BIC, UStIdNr, Mandatsnummer, MandatsDatum, Lastschriftsequenz, GläubigerI"& _ 
                "DLieferant, ZahlTextNummer, Meldung, ZahlzielZuMonatsende, SkontozielZuMonatsend"& _ 
                "e, Regie_ZahlzielZuMonatsende, Regie_SkontozielZuMonatsende, VKKalkulationsFaktor"& _ 
                ", VKKalkulationsTyp, BankeinzugNurWartungsrechnung, BreitengradLangengradCheckSum"& _ 
                "me, Steuernummer, DSGVO_Vom, Terminart, ArbeitszeitArt, Meldung2, RechnungsMail, "& _ 
                "UnsereAdressNr, ElektronRechArt FROM Adressen WHERE (Gruppe = @Gruppe) AND (Nummer"& _ 
                " = @Nummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterGruppe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UnterGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Straße", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Straße", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Land", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ort", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Telefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eMail", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handy", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Briefanrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Briefanrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zuHänden", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "zuHänden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonderBemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SonderBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagedatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Anlagedatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Markiert", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Markiert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BLZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankKontoNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankKontoNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KontoInhaber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "KontoInhaber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bankeinzung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bonität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bonität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bearbeiter", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mahnen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Mahnen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "PreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stundenlohn", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Stundenlohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnkostenProStunde", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "LohnkostenProStunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerrechnungssatzProStunde", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VerrechnungssatzProStunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FibuKontonummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "FibuKontonummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Währungskennzeichen", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Währungskennzeichen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnungskopien", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Rechnungskopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fahrtzone", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fahrtzone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GegenKonto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "GegenKonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MwSt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MwStSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussTextNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SchlussTextNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProvisionsSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ProvisionsSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Breitengrad", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Breitengrad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langengrad", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Langengrad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VertretenDurch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VertretenDurch", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Website", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Website", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IBAN", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "IBAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BIC", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BIC", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UStIdNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UStIdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mandatsnummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Mandatsnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MandatsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MandatsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lastschriftsequenz", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Lastschriftsequenz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GläubigerIDLieferant", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "GläubigerIDLieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlTextNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ZahlTextNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Meldung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Meldung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlzielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ZahlzielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontozielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SkontozielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_ZahlzielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_ZahlzielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_SkontozielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_SkontozielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKKalkulationsFaktor", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VKKalkulationsFaktor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKKalkulationsTyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VKKalkulationsTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankeinzugNurWartungsrechnung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankeinzugNurWartungsrechnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BreitengradLangengradCheckSumme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BreitengradLangengradCheckSumme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Steuernummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Steuernummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DSGVO_Vom", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "DSGVO_Vom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Terminart", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Terminart", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitszeitArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ArbeitszeitArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Meldung2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Meldung2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungsMail", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "RechnungsMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnsereAdressNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UnsereAdressNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ElektronRechArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ElektronRechArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Adressen] SET [Gruppe] = @Gruppe, [Nummer] = @Nummer, [SuchName] = @SuchN"& _ 
                "ame, [UnterGruppe] = @UnterGruppe, [Anrede] = @Anrede, [Name1] = @Name1, [Name2]"& _ 
                " = @Name2, [Straße] = @Straße, [Land] = @Land, [PLZ] = @PLZ, [Ort] = @Ort, [Tele"& _ 
                "fon] = @Telefon, [Fax] = @Fax, [eMail] = @eMail, [Handy] = @Handy, [Briefanrede] "& _ 
                "= @Briefanrede, [zuHänden] = @zuHänden, [Bemerkung] = @Bemerkung, [SonderBemerku"& _ 
                "ng] = @SonderBemerkung, [Anlagedatum] = @Anlagedatum, [Markiert] = @Markiert, [Ba"& _ 
                "nkName] = @BankName, [BLZ] = @BLZ, [BankKontoNummer] = @BankKontoNummer, [KontoI"& _ 
                "nhaber] = @KontoInhaber, [Bankeinzung] = @Bankeinzung, [Bonität] = @Bonität, [Bea"& _ 
                "rbeiter] = @Bearbeiter, [Rabatt] = @Rabatt, [Zahlungsfrist] = @Zahlungsfrist, [Sk"& _ 
                "ontofrist] = @Skontofrist, [Skonto] = @Skonto, [Regie_Zahlungsfrist] = @Regie_Zah"& _ 
                "lungsfrist, [Regie_Skontofrist] = @Regie_Skontofrist, [Regie_Skonto] = @Regie_Sko"& _ 
                "nto, [Mahnen] = @Mahnen, [PreisGruppe] = @PreisGruppe, [Stundenlohn] = @Stundenlo"& _ 
                "hn, [LohnkostenProStunde] = @LohnkostenProStunde, [VerrechnungssatzProStunde] = @"& _ 
                "VerrechnungssatzProStunde, [FibuKontonummer] = @FibuKontonummer, [Währungskennzei"& _ 
                "chen] = @Währungskennzeichen, [Rechnungskopien] = @Rechnungskopien, [Fahrtzone] ="& _ 
                " @Fahrtzone, [GegenKonto] = @GegenKonto, [MwSt] = @MwSt, [MwStSatz] = @MwStSatz, "& _ 
                "[SchlussTextNummer] = @SchlussTextNummer, [ProvisionsSatz] = @ProvisionsSatz, [Br"& _ 
                "eitengrad] = @Breitengrad, [Langengrad] = @Langengrad, [VertretenDurch] = @Vertre"& _ 
                "tenDurch, [Name3] = @Name3, [Website] = @Website, [IBAN] = @IBAN, [BIC] = @BIC, ["& _ 
                "UStIdNr] = @UStIdNr, [Mandatsnummer] = @Mandatsnummer, [MandatsDatum] = @MandatsD"& _ 
                "atum, [Lastschriftsequenz] = @Lastschriftsequenz, [GläubigerIDLieferant] = @Gläub"& _ 
                "igerIDLieferant, [ZahlTextNummer] = @ZahlTextNummer, [Meldung] = @Meldung, [Zahlz"& _ 
                "ielZuMonatsende] = @ZahlzielZuMonatsende, [SkontozielZuMonatsende] = @Skontoziel"& _ 
                "ZuMonatsende, [Regie_ZahlzielZuMonatsende] = @Regie_ZahlzielZuMonatsende, [Regie_"& _ 
                "SkontozielZuMonatsende] = @Regie_SkontozielZuMonatsende, [VKKalkulationsFaktor] ="& _ 
                " @VKKalkulationsFaktor, [VKKalkulationsTyp] = @VKKalkulationsTyp, [BankeinzugNurW"& _ 
                "artungsrechnung] = @BankeinzugNurWartungsrechnung, [BreitengradLangengradCheckSum"& _ 
                "me] = @BreitengradLangengradCheckSumme, [Steuernummer] = @Steuernummer, [DSGVO_Vo"& _ 
                "m] = @DSGVO_Vom, [Terminart] = @Terminart, [ArbeitszeitArt] = @ArbeitszeitArt, [M"& _ 
                "eldung2] = @Meldung2, [RechnungsMail] = @RechnungsMail, [UnsereAdressNr] = @Unser"& _ 
                "eAdressNr, [ElektronRechArt] = @ElektronRechArt WHERE (([Gruppe] = @Original_Grup"& _ 
                "pe) AND ([Nummer] = @Original_Nummer) AND ((@IsNull_Zeitmarke = 1 AND [Zeitmarke]"& _ 
                " IS NULL) OR ([Zeitmarke] = @Original_Zeitmarke)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AdressID,"& _ 
                " Gruppe, Nummer, SuchName, UnterGruppe, Anrede, Name1, Name2, Straße, Land, PLZ,"& _ 
                " Ort, Telefon, Fax, eMail, Handy, Briefanrede, zuHänden, Bemerkung, SonderBemerk"& _ 
                "ung, Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoInhaber, Bankein"& _ 
                "zung, Bonität, Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Skonto, Regie_Zahl"& _ 
                "ungsfrist, Regie_Skontofrist, Regie_Skonto, Mahnen, PreisGruppe, Stundenlohn, Loh"& _ 
                "nkostenProStunde, VerrechnungssatzProStunde, FibuKontonummer, Währungskennzeiche"& _ 
                "n, Rechnungskopien, Zeitmarke, Fahrtzone, GegenKonto, MwSt, MwStSatz, SchlussText"& _ 
                "Nummer, ProvisionsSatz, Breitengrad, Langengrad, VertretenDurch, Name3, Website, "& _ 
                "IBAN, BIC, UStIdNr, Mandatsnummer, MandatsDatum, Lastschriftsequenz, GläubigerIDL"& _ 
                "ieferant, ZahlTextNummer, Meldung, ZahlzielZuMonatsende, SkontozielZuMonatsende,"& _ 
                " Regie_ZahlzielZuMonatsende, Regie_SkontozielZuMonatsende, VKKalkulationsFaktor, "& _ 
                "VKKalkulationsTyp, BankeinzugNurWartungsrechnung, BreitengradLangengradCheckSumm"& _ 
                "e, Steuernummer, DSGVO_Vom, Terminart, ArbeitszeitArt, Meldung2, RechnungsMail, U"& _ 
                "nsereAdressNr, ElektronRechArt FROM Adressen WHERE (Gruppe = @Gruppe) AND (Nummer"& _ 
                " = @Nummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterGruppe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UnterGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Straße", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Straße", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Land", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ort", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Telefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eMail", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handy", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Briefanrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Briefanrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zuHänden", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "zuHänden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonderBemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SonderBemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagedatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Anlagedatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Markiert", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Markiert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BLZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankKontoNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankKontoNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KontoInhaber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "KontoInhaber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bankeinzung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bonität", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bonität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bearbeiter", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Bearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mahnen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Mahnen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "PreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stundenlohn", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Stundenlohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnkostenProStunde", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "LohnkostenProStunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerrechnungssatzProStunde", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VerrechnungssatzProStunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FibuKontonummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "FibuKontonummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Währungskennzeichen", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Währungskennzeichen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnungskopien", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Rechnungskopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fahrtzone", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fahrtzone", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GegenKonto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "GegenKonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MwSt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwStSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MwStSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussTextNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SchlussTextNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProvisionsSatz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ProvisionsSatz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Breitengrad", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Breitengrad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langengrad", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Langengrad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VertretenDurch", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VertretenDurch", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Website", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Website", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IBAN", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "IBAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BIC", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BIC", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UStIdNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UStIdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mandatsnummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Mandatsnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MandatsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "MandatsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lastschriftsequenz", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Lastschriftsequenz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GläubigerIDLieferant", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "GläubigerIDLieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlTextNummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ZahlTextNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Meldung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Meldung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlzielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ZahlzielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontozielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "SkontozielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_ZahlzielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_ZahlzielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Regie_SkontozielZuMonatsende", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Regie_SkontozielZuMonatsende", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKKalkulationsFaktor", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VKKalkulationsFaktor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKKalkulationsTyp", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "VKKalkulationsTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankeinzugNurWartungsrechnung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BankeinzugNurWartungsrechnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BreitengradLangengradCheckSumme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "BreitengradLangengradCheckSumme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Steuernummer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Steuernummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DSGVO_Vom", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "DSGVO_Vom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Terminart", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Terminart", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArbeitszeitArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ArbeitszeitArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Meldung2", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Meldung2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungsMail", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "RechnungsMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnsereAdressNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "UnsereAdressNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ElektronRechArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "ElektronRechArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Gruppe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Quatero.Projektauftrag.Datenzugriff.My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AdressID, Gruppe, Nummer, SuchName, UnterGruppe, Anrede, Name1, Name2, Str"& _ 
                "aße, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, Briefanrede, zuHänden, Bemerkun"& _ 
                "g, SonderBemerkung, Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoI"& _ 
                "nhaber, Bankeinzung, Bonität, Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Sko"& _ 
                "nto, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"         Regie_Z"& _ 
                "ahlungsfrist, Regie_Skontofrist, Regie_Skonto, Mahnen, PreisGruppe, Stundenlohn,"& _ 
                " LohnkostenProStunde, VerrechnungssatzProStunde, FibuKontonummer, Währungskennze"& _ 
                "ichen, Rechnungskopien, Zeitmarke, Fahrtzone, GegenKonto, MwSt, MwStSatz, SchlussT"& _ 
                "extNummer, ProvisionsSatz, Breitengrad, Langengrad, VertretenDurch, Name3, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"         Websi"& _ 
                "te, IBAN, BIC, UStIdNr, Mandatsnummer, MandatsDatum, Lastschriftsequenz, GläubigerI"& _ 
                "DLieferant, ZahlTextNummer, Meldung, ZahlzielZuMonatsende, SkontozielZuMonatsende"& _ 
                ", Regie_ZahlzielZuMonatsende, Regie_SkontozielZuMonatsende, VKKalkulationsFaktor,"& _ 
                " VKKalkulationsTyp, BankeinzugNurWartungsrechnung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"         BreitengradLa"& _ 
                "ngengradCheckSumme, Steuernummer, DSGVO_Vom, Terminart, ArbeitszeitArt, Meldung2, R"& _ 
                "echnungsMail, UnsereAdressNr, ElektronRechArt"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM  Adressen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AdressID, Anlagedatum, Anrede, ArbeitszeitArt, BIC, BLZ, BankKontoNummer, "& _ 
                "BankName, BankeinzugNurWartungsrechnung, Bankeinzung, Bearbeiter, Bemerkung, Bon"& _ 
                "ität, Breitengrad, BreitengradLangengradCheckSumme, Briefanrede, DSGVO_Vom, Fahrt"& _ 
                "zone, Fax, FibuKontonummer, GegenKonto, GläubigerIDLieferant, Gruppe, Handy, IBAN"& _ 
                ", KontoInhaber, Land, Langengrad, Lastschriftsequenz, LohnkostenProStunde, Mahnen"& _ 
                ", MandatsDatum, Mandatsnummer, Markiert, Meldung, Meldung2, MwSt, MwStSatz, Name1"& _ 
                ", Name2, Name3, Nummer, Ort, PLZ, PreisGruppe, ProvisionsSatz, Rabatt, RechnungsM"& _ 
                "ail, Rechnungskopien, Regie_Skonto, Regie_Skontofrist, Regie_SkontozielZuMonatse"& _ 
                "nde, Regie_Zahlungsfrist, Regie_ZahlzielZuMonatsende, SchlussTextNummer, Skonto, "& _ 
                "Skontofrist, SkontozielZuMonatsende, SonderBemerkung, Steuernummer, Straße, Stund"& _ 
                "enlohn, SuchName, Telefon, Terminart, UStIdNr, UnterGruppe, VKKalkulationsFaktor,"& _ 
                " VKKalkulationsTyp, VerrechnungssatzProStunde, VertretenDurch, Website, Währungsk"& _ 
                "ennzeichen, ZahlTextNummer, Zahlungsfrist, ZahlzielZuMonatsende, Zeitmarke, eMail"& _ 
                ", zuHänden FROM Adressen WHERE (Gruppe = @Gruppe) AND (Nummer = @Nummer)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAdressen.AdressenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAdressen.AdressenDataTable, ByVal Gruppe As Byte, ByVal Nummer As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Nummer,Integer)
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
        Public Overloads Overridable Function GetDataBy(ByVal Gruppe As Byte, ByVal Nummer As Integer) As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Nummer,Integer)
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAdressen.AdressenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAdressen) As Integer
            Return Me.Adapter.Update(dataSet, "Adressen")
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
        Public Overloads Overridable Function Delete(ByVal Original_Gruppe As Byte, ByVal Original_Nummer As Integer, ByVal Original_Zeitmarke As Byte()) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Gruppe,Byte)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Nummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Zeitmarke,Byte())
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
        Public Overloads Overridable Function Insert( _
                    ByVal Gruppe As Byte,  _
                    ByVal Nummer As Integer,  _
                    ByVal SuchName As String,  _
                    ByVal UnterGruppe As Global.System.Nullable(Of Short),  _
                    ByVal Anrede As String,  _
                    ByVal Name1 As String,  _
                    ByVal Name2 As String,  _
                    ByVal Straße As String,  _
                    ByVal Land As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal Telefon As String,  _
                    ByVal Fax As String,  _
                    ByVal eMail As String,  _
                    ByVal Handy As String,  _
                    ByVal Briefanrede As String,  _
                    ByVal zuHänden As String,  _
                    ByVal Bemerkung As String,  _
                    ByVal SonderBemerkung As String,  _
                    ByVal Anlagedatum As Global.System.Nullable(Of Date),  _
                    ByVal Markiert As Boolean,  _
                    ByVal BankName As String,  _
                    ByVal BLZ As Global.System.Nullable(Of Integer),  _
                    ByVal BankKontoNummer As String,  _
                    ByVal KontoInhaber As String,  _
                    ByVal Bankeinzung As Boolean,  _
                    ByVal Bonität As Global.System.Nullable(Of Byte),  _
                    ByVal Bearbeiter As String,  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Regie_Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Mahnen As Boolean,  _
                    ByVal PreisGruppe As String,  _
                    ByVal Stundenlohn As Global.System.Nullable(Of Decimal),  _
                    ByVal LohnkostenProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal VerrechnungssatzProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal FibuKontonummer As String,  _
                    ByVal Währungskennzeichen As String,  _
                    ByVal Rechnungskopien As Global.System.Nullable(Of Short),  _
                    ByVal Fahrtzone As Global.System.Nullable(Of Integer),  _
                    ByVal GegenKonto As String,  _
                    ByVal MwSt As Global.System.Nullable(Of Short),  _
                    ByVal MwStSatz As Global.System.Nullable(Of Double),  _
                    ByVal SchlussTextNummer As String,  _
                    ByVal ProvisionsSatz As Global.System.Nullable(Of Double),  _
                    ByVal Breitengrad As Global.System.Nullable(Of Integer),  _
                    ByVal Langengrad As Global.System.Nullable(Of Integer),  _
                    ByVal VertretenDurch As String,  _
                    ByVal Name3 As String,  _
                    ByVal Website As String,  _
                    ByVal IBAN As String,  _
                    ByVal BIC As String,  _
                    ByVal UStIdNr As String,  _
                    ByVal Mandatsnummer As String,  _
                    ByVal MandatsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Lastschriftsequenz As String,  _
                    ByVal GläubigerIDLieferant As String,  _
                    ByVal ZahlTextNummer As String,  _
                    ByVal Meldung As String,  _
                    ByVal ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal VKKalkulationsFaktor As Global.System.Nullable(Of Double),  _
                    ByVal VKKalkulationsTyp As Global.System.Nullable(Of Byte),  _
                    ByVal BankeinzugNurWartungsrechnung As Global.System.Nullable(Of Boolean),  _
                    ByVal BreitengradLangengradCheckSumme As Global.System.Nullable(Of Integer),  _
                    ByVal Steuernummer As String,  _
                    ByVal DSGVO_Vom As Global.System.Nullable(Of Date),  _
                    ByVal Terminart As Global.System.Nullable(Of Integer),  _
                    ByVal ArbeitszeitArt As Global.System.Nullable(Of Byte),  _
                    ByVal Meldung2 As String,  _
                    ByVal RechnungsMail As String,  _
                    ByVal UnsereAdressNr As String,  _
                    ByVal ElektronRechArt As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Nummer,Integer)
            If (SuchName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(SuchName,String)
            End If
            If (UnterGruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(UnterGruppe.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Anrede,String)
            End If
            If (Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Name2,String)
            End If
            If (Straße Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Straße,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Land,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Ort,String)
            End If
            If (Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Telefon,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Fax,String)
            End If
            If (eMail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(eMail,String)
            End If
            If (Handy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Handy,String)
            End If
            If (Briefanrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Briefanrede,String)
            End If
            If (zuHänden Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(zuHänden,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Bemerkung,String)
            End If
            If (SonderBemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(SonderBemerkung,String)
            End If
            If (Anlagedatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Anlagedatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(Markiert,Boolean)
            If (BankName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(BankName,String)
            End If
            If (BLZ.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(BLZ.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (BankKontoNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(BankKontoNummer,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(KontoInhaber,String)
            End If
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(Bankeinzung,Boolean)
            If (Bonität.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Bonität.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Bearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Bearbeiter,String)
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Zahlungsfrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Skontofrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Skontofrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Regie_Zahlungsfrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Regie_Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Regie_Skontofrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Regie_Skontofrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Regie_Skonto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Regie_Skonto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(Mahnen,Boolean)
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(PreisGruppe,String)
            End If
            If (Stundenlohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Stundenlohn.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (LohnkostenProStunde.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(LohnkostenProStunde.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (VerrechnungssatzProStunde.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(VerrechnungssatzProStunde.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (FibuKontonummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(FibuKontonummer,String)
            End If
            If (Währungskennzeichen Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Währungskennzeichen,String)
            End If
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Fahrtzone.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Fahrtzone.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(GegenKonto,String)
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(MwSt.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (MwStSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(MwStSatz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (SchlussTextNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(SchlussTextNummer,String)
            End If
            If (ProvisionsSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(ProvisionsSatz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Breitengrad.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Breitengrad.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Langengrad.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Langengrad.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (VertretenDurch Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(VertretenDurch,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(Name3,String)
            End If
            If (Website Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(Website,String)
            End If
            If (IBAN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(IBAN,String)
            End If
            If (BIC Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(BIC,String)
            End If
            If (UStIdNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(UStIdNr,String)
            End If
            If (Mandatsnummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Mandatsnummer,String)
            End If
            If (MandatsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(MandatsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Lastschriftsequenz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(Lastschriftsequenz,String)
            End If
            If (GläubigerIDLieferant Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(GläubigerIDLieferant,String)
            End If
            If (ZahlTextNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(ZahlTextNummer,String)
            End If
            If (Meldung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(Meldung,String)
            End If
            If (ZahlzielZuMonatsende.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(ZahlzielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (SkontozielZuMonatsende.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(SkontozielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Regie_ZahlzielZuMonatsende.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Regie_ZahlzielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Regie_SkontozielZuMonatsende.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(Regie_SkontozielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (VKKalkulationsFaktor.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(VKKalkulationsFaktor.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (VKKalkulationsTyp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(VKKalkulationsTyp.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (BankeinzugNurWartungsrechnung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(BankeinzugNurWartungsrechnung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (BreitengradLangengradCheckSumme.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(BreitengradLangengradCheckSumme.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Steuernummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(Steuernummer,String)
            End If
            If (DSGVO_Vom.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(DSGVO_Vom.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Terminart.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(Terminart.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (ArbeitszeitArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(ArbeitszeitArt.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Meldung2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(Meldung2,String)
            End If
            If (RechnungsMail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(RechnungsMail,String)
            End If
            If (UnsereAdressNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(UnsereAdressNr,String)
            End If
            If (ElektronRechArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(ElektronRechArt.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update( _
                    ByVal Gruppe As Byte,  _
                    ByVal Nummer As Integer,  _
                    ByVal SuchName As String,  _
                    ByVal UnterGruppe As Global.System.Nullable(Of Short),  _
                    ByVal Anrede As String,  _
                    ByVal Name1 As String,  _
                    ByVal Name2 As String,  _
                    ByVal Straße As String,  _
                    ByVal Land As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal Telefon As String,  _
                    ByVal Fax As String,  _
                    ByVal eMail As String,  _
                    ByVal Handy As String,  _
                    ByVal Briefanrede As String,  _
                    ByVal zuHänden As String,  _
                    ByVal Bemerkung As String,  _
                    ByVal SonderBemerkung As String,  _
                    ByVal Anlagedatum As Global.System.Nullable(Of Date),  _
                    ByVal Markiert As Boolean,  _
                    ByVal BankName As String,  _
                    ByVal BLZ As Global.System.Nullable(Of Integer),  _
                    ByVal BankKontoNummer As String,  _
                    ByVal KontoInhaber As String,  _
                    ByVal Bankeinzung As Boolean,  _
                    ByVal Bonität As Global.System.Nullable(Of Byte),  _
                    ByVal Bearbeiter As String,  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Regie_Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Mahnen As Boolean,  _
                    ByVal PreisGruppe As String,  _
                    ByVal Stundenlohn As Global.System.Nullable(Of Decimal),  _
                    ByVal LohnkostenProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal VerrechnungssatzProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal FibuKontonummer As String,  _
                    ByVal Währungskennzeichen As String,  _
                    ByVal Rechnungskopien As Global.System.Nullable(Of Short),  _
                    ByVal Fahrtzone As Global.System.Nullable(Of Integer),  _
                    ByVal GegenKonto As String,  _
                    ByVal MwSt As Global.System.Nullable(Of Short),  _
                    ByVal MwStSatz As Global.System.Nullable(Of Double),  _
                    ByVal SchlussTextNummer As String,  _
                    ByVal ProvisionsSatz As Global.System.Nullable(Of Double),  _
                    ByVal Breitengrad As Global.System.Nullable(Of Integer),  _
                    ByVal Langengrad As Global.System.Nullable(Of Integer),  _
                    ByVal VertretenDurch As String,  _
                    ByVal Name3 As String,  _
                    ByVal Website As String,  _
                    ByVal IBAN As String,  _
                    ByVal BIC As String,  _
                    ByVal UStIdNr As String,  _
                    ByVal Mandatsnummer As String,  _
                    ByVal MandatsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Lastschriftsequenz As String,  _
                    ByVal GläubigerIDLieferant As String,  _
                    ByVal ZahlTextNummer As String,  _
                    ByVal Meldung As String,  _
                    ByVal ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal VKKalkulationsFaktor As Global.System.Nullable(Of Double),  _
                    ByVal VKKalkulationsTyp As Global.System.Nullable(Of Byte),  _
                    ByVal BankeinzugNurWartungsrechnung As Global.System.Nullable(Of Boolean),  _
                    ByVal BreitengradLangengradCheckSumme As Global.System.Nullable(Of Integer),  _
                    ByVal Steuernummer As String,  _
                    ByVal DSGVO_Vom As Global.System.Nullable(Of Date),  _
                    ByVal Terminart As Global.System.Nullable(Of Integer),  _
                    ByVal ArbeitszeitArt As Global.System.Nullable(Of Byte),  _
                    ByVal Meldung2 As String,  _
                    ByVal RechnungsMail As String,  _
                    ByVal UnsereAdressNr As String,  _
                    ByVal ElektronRechArt As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Gruppe As Byte,  _
                    ByVal Original_Nummer As Integer,  _
                    ByVal Original_Zeitmarke As Byte()) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Nummer,Integer)
            If (SuchName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SuchName,String)
            End If
            If (UnterGruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(UnterGruppe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Anrede,String)
            End If
            If (Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Name2,String)
            End If
            If (Straße Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Straße,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Land,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Ort,String)
            End If
            If (Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Telefon,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Fax,String)
            End If
            If (eMail Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(eMail,String)
            End If
            If (Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Handy,String)
            End If
            If (Briefanrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Briefanrede,String)
            End If
            If (zuHänden Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(zuHänden,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Bemerkung,String)
            End If
            If (SonderBemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(SonderBemerkung,String)
            End If
            If (Anlagedatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Anlagedatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Markiert,Boolean)
            If (BankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BankName,String)
            End If
            If (BLZ.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(BLZ.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (BankKontoNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(BankKontoNummer,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(KontoInhaber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Bankeinzung,Boolean)
            If (Bonität.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Bonität.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Bearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Bearbeiter,String)
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Zahlungsfrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Skontofrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Skontofrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Regie_Zahlungsfrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Regie_Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Regie_Skontofrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Regie_Skontofrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Regie_Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Regie_Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Mahnen,Boolean)
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(PreisGruppe,String)
            End If
            If (Stundenlohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Stundenlohn.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (LohnkostenProStunde.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(LohnkostenProStunde.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (VerrechnungssatzProStunde.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(VerrechnungssatzProStunde.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (FibuKontonummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(FibuKontonummer,String)
            End If
            If (Währungskennzeichen Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Währungskennzeichen,String)
            End If
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Fahrtzone.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Fahrtzone.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(GegenKonto,String)
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(MwSt.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (MwStSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(MwStSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (SchlussTextNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(SchlussTextNummer,String)
            End If
            If (ProvisionsSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(ProvisionsSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Breitengrad.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Breitengrad.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Langengrad.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Langengrad.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (VertretenDurch Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(VertretenDurch,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Name3,String)
            End If
            If (Website Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Website,String)
            End If
            If (IBAN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(IBAN,String)
            End If
            If (BIC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(BIC,String)
            End If
            If (UStIdNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(UStIdNr,String)
            End If
            If (Mandatsnummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Mandatsnummer,String)
            End If
            If (MandatsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(MandatsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Lastschriftsequenz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Lastschriftsequenz,String)
            End If
            If (GläubigerIDLieferant Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(GläubigerIDLieferant,String)
            End If
            If (ZahlTextNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(ZahlTextNummer,String)
            End If
            If (Meldung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Meldung,String)
            End If
            If (ZahlzielZuMonatsende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(ZahlzielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (SkontozielZuMonatsende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(SkontozielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Regie_ZahlzielZuMonatsende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Regie_ZahlzielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Regie_SkontozielZuMonatsende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Regie_SkontozielZuMonatsende.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (VKKalkulationsFaktor.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(VKKalkulationsFaktor.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (VKKalkulationsTyp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(VKKalkulationsTyp.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (BankeinzugNurWartungsrechnung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(BankeinzugNurWartungsrechnung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (BreitengradLangengradCheckSumme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(BreitengradLangengradCheckSumme.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Steuernummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Steuernummer,String)
            End If
            If (DSGVO_Vom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(DSGVO_Vom.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Terminart.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Terminart.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (ArbeitszeitArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(ArbeitszeitArt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Meldung2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Meldung2,String)
            End If
            If (RechnungsMail Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(RechnungsMail,String)
            End If
            If (UnsereAdressNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(UnsereAdressNr,String)
            End If
            If (ElektronRechArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(ElektronRechArt.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Gruppe,Byte)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_Nummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_Zeitmarke,Byte())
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
        Public Overloads Overridable Function Update( _
                    ByVal SuchName As String,  _
                    ByVal UnterGruppe As Global.System.Nullable(Of Short),  _
                    ByVal Anrede As String,  _
                    ByVal Name1 As String,  _
                    ByVal Name2 As String,  _
                    ByVal Straße As String,  _
                    ByVal Land As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal Telefon As String,  _
                    ByVal Fax As String,  _
                    ByVal eMail As String,  _
                    ByVal Handy As String,  _
                    ByVal Briefanrede As String,  _
                    ByVal zuHänden As String,  _
                    ByVal Bemerkung As String,  _
                    ByVal SonderBemerkung As String,  _
                    ByVal Anlagedatum As Global.System.Nullable(Of Date),  _
                    ByVal Markiert As Boolean,  _
                    ByVal BankName As String,  _
                    ByVal BLZ As Global.System.Nullable(Of Integer),  _
                    ByVal BankKontoNummer As String,  _
                    ByVal KontoInhaber As String,  _
                    ByVal Bankeinzung As Boolean,  _
                    ByVal Bonität As Global.System.Nullable(Of Byte),  _
                    ByVal Bearbeiter As String,  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Regie_Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Regie_Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Mahnen As Boolean,  _
                    ByVal PreisGruppe As String,  _
                    ByVal Stundenlohn As Global.System.Nullable(Of Decimal),  _
                    ByVal LohnkostenProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal VerrechnungssatzProStunde As Global.System.Nullable(Of Decimal),  _
                    ByVal FibuKontonummer As String,  _
                    ByVal Währungskennzeichen As String,  _
                    ByVal Rechnungskopien As Global.System.Nullable(Of Short),  _
                    ByVal Fahrtzone As Global.System.Nullable(Of Integer),  _
                    ByVal GegenKonto As String,  _
                    ByVal MwSt As Global.System.Nullable(Of Short),  _
                    ByVal MwStSatz As Global.System.Nullable(Of Double),  _
                    ByVal SchlussTextNummer As String,  _
                    ByVal ProvisionsSatz As Global.System.Nullable(Of Double),  _
                    ByVal Breitengrad As Global.System.Nullable(Of Integer),  _
                    ByVal Langengrad As Global.System.Nullable(Of Integer),  _
                    ByVal VertretenDurch As String,  _
                    ByVal Name3 As String,  _
                    ByVal Website As String,  _
                    ByVal IBAN As String,  _
                    ByVal BIC As String,  _
                    ByVal UStIdNr As String,  _
                    ByVal Mandatsnummer As String,  _
                    ByVal MandatsDatum As Global.System.Nullable(Of Date),  _
                    ByVal Lastschriftsequenz As String,  _
                    ByVal GläubigerIDLieferant As String,  _
                    ByVal ZahlTextNummer As String,  _
                    ByVal Meldung As String,  _
                    ByVal ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_ZahlzielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal Regie_SkontozielZuMonatsende As Global.System.Nullable(Of Boolean),  _
                    ByVal VKKalkulationsFaktor As Global.System.Nullable(Of Double),  _
                    ByVal VKKalkulationsTyp As Global.System.Nullable(Of Byte),  _
                    ByVal BankeinzugNurWartungsrechnung As Global.System.Nullable(Of Boolean),  _
                    ByVal BreitengradLangengradCheckSumme As Global.System.Nullable(Of Integer),  _
                    ByVal Steuernummer As String,  _
                    ByVal DSGVO_Vom As Global.System.Nullable(Of Date),  _
                    ByVal Terminart As Global.System.Nullable(Of Integer),  _
                    ByVal ArbeitszeitArt As Global.System.Nullable(Of Byte),  _
                    ByVal Meldung2 As String,  _
                    ByVal RechnungsMail As String,  _
                    ByVal UnsereAdressNr As String,  _
                    ByVal ElektronRechArt As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Gruppe As Byte,  _
                    ByVal Original_Nummer As Integer,  _
                    ByVal Original_Zeitmarke As Byte()) As Integer
            Return Me.Update(Original_Gruppe, Original_Nummer, SuchName, UnterGruppe, Anrede, Name1, Name2, Straße, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, Briefanrede, zuHänden, Bemerkung, SonderBemerkung, Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoInhaber, Bankeinzung, Bonität, Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Skonto, Regie_Zahlungsfrist, Regie_Skontofrist, Regie_Skonto, Mahnen, PreisGruppe, Stundenlohn, LohnkostenProStunde, VerrechnungssatzProStunde, FibuKontonummer, Währungskennzeichen, Rechnungskopien, Fahrtzone, GegenKonto, MwSt, MwStSatz, SchlussTextNummer, ProvisionsSatz, Breitengrad, Langengrad, VertretenDurch, Name3, Website, IBAN, BIC, UStIdNr, Mandatsnummer, MandatsDatum, Lastschriftsequenz, GläubigerIDLieferant, ZahlTextNummer, Meldung, ZahlzielZuMonatsende, SkontozielZuMonatsende, Regie_ZahlzielZuMonatsende, Regie_SkontozielZuMonatsende, VKKalkulationsFaktor, VKKalkulationsTyp, BankeinzugNurWartungsrechnung, BreitengradLangengradCheckSumme, Steuernummer, DSGVO_Vom, Terminart, ArbeitszeitArt, Meldung2, RechnungsMail, UnsereAdressNr, ElektronRechArt, Original_Gruppe, Original_Nummer, Original_Zeitmarke)
        End Function
        
        Public Sub New(ByVal con As Global.System.Data.SqlClient.SqlConnection)
            MyBase.New
            Me.Connection = con
        End Sub
    End Class
    
End Namespace
