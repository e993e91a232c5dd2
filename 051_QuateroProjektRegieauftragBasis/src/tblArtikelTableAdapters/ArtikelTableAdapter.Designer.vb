Option Strict Off
Option Explicit On

Namespace tblArtikelTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ArtikelTableAdapter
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
            tableMapping.DataSetTable = "Artikel"
            tableMapping.ColumnMappings.Add("Nummer", "Nummer")
            tableMapping.ColumnMappings.Add("BestellNr", "BestellNr")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("ArtikelNummer", "ArtikelNummer")
            tableMapping.ColumnMappings.Add("Text1", "Text1")
            tableMapping.ColumnMappings.Add("Text2", "Text2")
            tableMapping.ColumnMappings.Add("Text3", "Text3")
            tableMapping.ColumnMappings.Add("PreisPer", "PreisPer")
            tableMapping.ColumnMappings.Add("MengenEinheit", "MengenEinheit")
            tableMapping.ColumnMappings.Add("MatchCode", "MatchCode")
            tableMapping.ColumnMappings.Add("Brutto", "Brutto")
            tableMapping.ColumnMappings.Add("Netto", "Netto")
            tableMapping.ColumnMappings.Add("Werks", "Werks")
            tableMapping.ColumnMappings.Add("LohnMinuten", "LohnMinuten")
            tableMapping.ColumnMappings.Add("EKMulti", "EKMulti")
            tableMapping.ColumnMappings.Add("VKMulti", "VKMulti")
            tableMapping.ColumnMappings.Add("Verarbeit1", "Verarbeit1")
            tableMapping.ColumnMappings.Add("Verarbeit2", "Verarbeit2")
            tableMapping.ColumnMappings.Add("RabattGr", "RabattGr")
            tableMapping.ColumnMappings.Add("HauptWarenGruppe", "HauptWarenGruppe")
            tableMapping.ColumnMappings.Add("UnterWarenGruppe", "UnterWarenGruppe")
            tableMapping.ColumnMappings.Add("EK", "EK")
            tableMapping.ColumnMappings.Add("VKZuschlag", "VKZuschlag")
            tableMapping.ColumnMappings.Add("VKListe", "VKListe")
            tableMapping.ColumnMappings.Add("EKFest", "EKFest")
            tableMapping.ColumnMappings.Add("VKListeFest", "VKListeFest")
            tableMapping.ColumnMappings.Add("VKZuschlagFest", "VKZuschlagFest")
            tableMapping.ColumnMappings.Add("AnlageDatum", "AnlageDatum")
            tableMapping.ColumnMappings.Add("AenderungsDatum", "AenderungsDatum")
            tableMapping.ColumnMappings.Add("PreisAenderungsDatum", "PreisAenderungsDatum")
            tableMapping.ColumnMappings.Add("BewegungsDatum", "BewegungsDatum")
            tableMapping.ColumnMappings.Add("TextKz", "TextKz")
            tableMapping.ColumnMappings.Add("LangTextSchluessel", "LangTextSchluessel")
            tableMapping.ColumnMappings.Add("AlternativeArtikelNr", "AlternativeArtikelNr")
            tableMapping.ColumnMappings.Add("KatalogSeite", "KatalogSeite")
            tableMapping.ColumnMappings.Add("CU", "CU")
            tableMapping.ColumnMappings.Add("CU_Kz", "CU_Kz")
            tableMapping.ColumnMappings.Add("CU_Gewicht", "CU_Gewicht")
            tableMapping.ColumnMappings.Add("EuroArtikelNr", "EuroArtikelNr")
            tableMapping.ColumnMappings.Add("AnbindungsNr", "AnbindungsNr")
            tableMapping.ColumnMappings.Add("KostenArt", "KostenArt")
            tableMapping.ColumnMappings.Add("VerpackungsMenge", "VerpackungsMenge")
            tableMapping.ColumnMappings.Add("RevKürzel", "RevKürzel")
            tableMapping.ColumnMappings.Add("RevNummer", "RevNummer")
            tableMapping.ColumnMappings.Add("EigenerTextVorhanden", "EigenerTextVorhanden")
            tableMapping.ColumnMappings.Add("Verkauft", "Verkauft")
            tableMapping.ColumnMappings.Add("SuchWortSatzNummer", "SuchWortSatzNummer")
            tableMapping.ColumnMappings.Add("DurchSchnittsPreis", "DurchSchnittsPreis")
            tableMapping.ColumnMappings.Add("Kennung", "Kennung")
            tableMapping.ColumnMappings.Add("LetztEKDatum", "LetztEKDatum")
            tableMapping.ColumnMappings.Add("Mwst", "Mwst")
            tableMapping.ColumnMappings.Add("Bestellen_BeiHkz", "Bestellen_BeiHkz")
            tableMapping.ColumnMappings.Add("LohnMinutenManuell", "LohnMinutenManuell")
            tableMapping.ColumnMappings.Add("LangTextDisabled", "LangTextDisabled")
            tableMapping.ColumnMappings.Add("LetzterEk", "LetzterEk")
            tableMapping.ColumnMappings.Add("HerstellerNr", "HerstellerNr")
            tableMapping.ColumnMappings.Add("ZuschlGr", "ZuschlGr")
            tableMapping.ColumnMappings.Add("LangTextImmerDrucken", "LangTextImmerDrucken")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("WurdeVerkauft", "WurdeVerkauft")
            tableMapping.ColumnMappings.Add("EigeneLohnminuten", "EigeneLohnminuten")
            tableMapping.ColumnMappings.Add("LetzterBrutto", "LetzterBrutto")
            tableMapping.ColumnMappings.Add("LetzterNetto", "LetzterNetto")
            tableMapping.ColumnMappings.Add("LetzterWerks", "LetzterWerks")
            tableMapping.ColumnMappings.Add("LetztePreispflege", "LetztePreispflege")
            tableMapping.ColumnMappings.Add("LetzterEKMulti", "LetzterEKMulti")
            tableMapping.ColumnMappings.Add("Kostenstelle", "Kostenstelle")
            tableMapping.ColumnMappings.Add("RegieZuschlagsMultiFest", "RegieZuschlagsMultiFest")
            tableMapping.ColumnMappings.Add("AuftragZuschlagsMultiFest", "AuftragZuschlagsMultiFest")
            tableMapping.ColumnMappings.Add("ArtikelMemo", "ArtikelMemo")
            tableMapping.ColumnMappings.Add("Para35Anteil", "Para35Anteil")
            tableMapping.ColumnMappings.Add("Gelöscht", "Gelöscht")
            tableMapping.ColumnMappings.Add("LöschDatum", "LöschDatum")
            tableMapping.ColumnMappings.Add("Gewicht", "Gewicht")
            tableMapping.ColumnMappings.Add("ZollNummer", "ZollNummer")
            tableMapping.ColumnMappings.Add("eCIATss", "eCIATss")
            tableMapping.ColumnMappings.Add("PraefUrsprung", "PraefUrsprung")
            tableMapping.ColumnMappings.Add("HandelUrsprung", "HandelUrsprung")
            tableMapping.ColumnMappings.Add("HauptArtikel", "HauptArtikel")
            tableMapping.ColumnMappings.Add("Notiz_anzeigen", "Notiz_anzeigen")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[Artikel] WHERE (([Nummer] = @Original_Nummer) AND ((@IsNull_Z"& _ 
                "eitmarke = 1 AND [Zeitmarke] IS NULL) OR ([Zeitmarke] = @Original_Zeitmarke)))"& _ 
                ""
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Artikel] ([BestellNr], [HKZ], [ArtikelNummer], [Text1], [Text"& _ 
                "2], [Text3], [PreisPer], [MengenEinheit], [MatchCode], [Brutto], [Netto], [Werks"& _ 
                "], [LohnMinuten], [EKMulti], [VKMulti], [Verarbeit1], [Verarbeit2], [RabattGr], "& _ 
                "[HauptWarenGruppe], [UnterWarenGruppe], [EK], [VKZuschlag], [VKListe], [EKFest],"& _ 
                " [VKListeFest], [VKZuschlagFest], [AnlageDatum], [AenderungsDatum], [PreisAender"& _ 
                "ungsDatum], [BewegungsDatum], [TextKz], [LangTextSchluessel], [AlternativeArtike"& _ 
                "lNr], [KatalogSeite], [CU], [CU_Kz], [CU_Gewicht], [EuroArtikelNr], [AnbindungsN"& _ 
                "r], [KostenArt], [VerpackungsMenge], [RevKürzel], [RevNummer], [EigenerTextVorha"& _ 
                "nden], [Verkauft], [SuchWortSatzNummer], [DurchSchnittsPreis], [Kennung], [LetztE"& _ 
                "KDatum], [Mwst], [Bestellen_BeiHkz], [LohnMinutenManuell], [LangTextDisabled], ["& _ 
                "LetzterEk], [HerstellerNr], [ZuschlGr], [LangTextImmerDrucken], [WurdeVerkauft], "& _ 
                "[EigeneLohnminuten], [LetzterBrutto], [LetzterNetto], [LetzterWerks], [LetztePre"& _ 
                "ispflege], [LetzterEKMulti], [Kostenstelle], [RegieZuschlagsMultiFest], [Auftrag"& _ 
                "ZuschlagsMultiFest], [ArtikelMemo], [Para35Anteil], [Gelöscht], [LöschDatum], [G"& _ 
                "ewicht], [ZollNummer], [eCIATss], [PraefUrsprung], [HandelUrsprung], [HauptArtike"& _ 
                "l], [Notiz_anzeigen]) VALUES (@BestellNr, @HKZ, @ArtikelNummer, @Text1, @Text2, "& _ 
                "@Text3, @PreisPer, @MengenEinheit, @MatchCode, @Brutto, @Netto, @Werks, @LohnMin"& _ 
                "uten, @EKMulti, @VKMulti, @Verarbeit1, @Verarbeit2, @RabattGr, @HauptWarenGruppe"& _ 
                ", @UnterWarenGruppe, @EK, @VKZuschlag, @VKListe, @EKFest, @VKListeFest, @VKZuschl"& _ 
                "agFest, @AnlageDatum, @AenderungsDatum, @PreisAenderungsDatum, @BewegungsDatum, "& _ 
                "@TextKz, @LangTextSchluessel, @AlternativeArtikelNr, @KatalogSeite, @CU, @CU_Kz,"& _ 
                " @CU_Gewicht, @EuroArtikelNr, @AnbindungsNr, @KostenArt, @VerpackungsMenge, @RevK"& _ 
                "ürzel, @RevNummer, @EigenerTextVorhanden, @Verkauft, @SuchWortSatzNummer, @Durch"& _ 
                "SchnittsPreis, @Kennung, @LetztEKDatum, @Mwst, @Bestellen_BeiHkz, @LohnMinutenMa"& _ 
                "nuell, @LangTextDisabled, @LetzterEk, @HerstellerNr, @ZuschlGr, @LangTextImmerDr"& _ 
                "ucken, @WurdeVerkauft, @EigeneLohnminuten, @LetzterBrutto, @LetzterNetto, @Letzt"& _ 
                "erWerks, @LetztePreispflege, @LetzterEKMulti, @Kostenstelle, @RegieZuschlagsMult"& _ 
                "iFest, @AuftragZuschlagsMultiFest, @ArtikelMemo, @Para35Anteil, @Gelöscht, @Lösc"& _ 
                "hDatum, @Gewicht, @ZollNummer, @eCIATss, @PraefUrsprung, @HandelUrsprung, @Haupt"& _ 
                "Artikel, @Notiz_anzeigen);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Numme"& _ 
                "r, BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, MengenEinheit, "& _ 
                "MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Verarbeit1, Verar"& _ 
                "beit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag, VKListe, EKF"& _ 
                "est, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, PreisAenderungsD"& _ 
                "atum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtikelNr, KatalogS"& _ 
                "eite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt, VerpackungsM"& _ 
                "enge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWortSatzNummer, D"& _ 
                "urchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz, LohnMinutenManu"& _ 
                "ell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTextImmerDrucken, Z"& _ 
                "eitmarke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, LetzterNetto, LetzterW"& _ 
                "erks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZuschlagsMultiFest, A"& _ 
                "uftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht, LöschDatum, Gewich"& _ 
                "t, ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptArtikel, Notiz_anzeig"& _ 
                "en FROM Artikel WHERE (Nummer = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisPer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisPer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Werks", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Werks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeit1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeit1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeit2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeit2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RabattGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RabattGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HauptWarenGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HauptWarenGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterWarenGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterWarenGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKListe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKListe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EKFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EKFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKListeFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKListeFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKZuschlagFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKZuschlagFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnlageDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AenderungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AenderungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisAenderungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisAenderungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BewegungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BewegungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextKz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextKz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextSchluessel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextSchluessel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlternativeArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlternativeArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KatalogSeite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KatalogSeite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU_Kz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU_Kz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU_Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU_Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EuroArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EuroArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnbindungsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnbindungsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KostenArt", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerpackungsMenge", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerpackungsMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RevKürzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RevKürzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RevNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RevNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigenerTextVorhanden", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigenerTextVorhanden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verkauft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchWortSatzNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchWortSatzNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DurchSchnittsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DurchSchnittsPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztEKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztEKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mwst", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mwst", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellen_BeiHkz", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellen_BeiHkz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenManuell", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenManuell", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextDisabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextDisabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterEk", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterEk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HerstellerNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HerstellerNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextImmerDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextImmerDrucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WurdeVerkauft", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WurdeVerkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigeneLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigeneLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterBrutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterBrutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterNetto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterNetto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterWerks", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterWerks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztePreispflege", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztePreispflege", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterEKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterEKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kostenstelle", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RegieZuschlagsMultiFest", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RegieZuschlagsMultiFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragZuschlagsMultiFest", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragZuschlagsMultiFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelMemo", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelMemo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gelöscht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gelöscht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LöschDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LöschDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZollNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZollNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eCIATss", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "eCIATss", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PraefUrsprung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PraefUrsprung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandelUrsprung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandelUrsprung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HauptArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HauptArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Notiz_anzeigen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Notiz_anzeigen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Artikel] SET [BestellNr] = @BestellNr, [HKZ] = @HKZ, [ArtikelNummer"& _ 
                "] = @ArtikelNummer, [Text1] = @Text1, [Text2] = @Text2, [Text3] = @Text3, [Prei"& _ 
                "sPer] = @PreisPer, [MengenEinheit] = @MengenEinheit, [MatchCode] = @MatchCode, ["& _ 
                "Brutto] = @Brutto, [Netto] = @Netto, [Werks] = @Werks, [LohnMinuten] = @LohnMinu"& _ 
                "ten, [EKMulti] = @EKMulti, [VKMulti] = @VKMulti, [Verarbeit1] = @Verarbeit1, [Ve"& _ 
                "rarbeit2] = @Verarbeit2, [RabattGr] = @RabattGr, [HauptWarenGruppe] = @HauptWare"& _ 
                "nGruppe, [UnterWarenGruppe] = @UnterWarenGruppe, [EK] = @EK, [VKZuschlag] = @VKZ"& _ 
                "uschlag, [VKListe] = @VKListe, [EKFest] = @EKFest, [VKListeFest] = @VKListeFest, "& _ 
                "[VKZuschlagFest] = @VKZuschlagFest, [AnlageDatum] = @AnlageDatum, [AenderungsDat"& _ 
                "um] = @AenderungsDatum, [PreisAenderungsDatum] = @PreisAenderungsDatum, [Bewegung"& _ 
                "sDatum] = @BewegungsDatum, [TextKz] = @TextKz, [LangTextSchluessel] = @LangTextSc"& _ 
                "hluessel, [AlternativeArtikelNr] = @AlternativeArtikelNr, [KatalogSeite] = @Katal"& _ 
                "ogSeite, [CU] = @CU, [CU_Kz] = @CU_Kz, [CU_Gewicht] = @CU_Gewicht, [EuroArtikelNr"& _ 
                "] = @EuroArtikelNr, [AnbindungsNr] = @AnbindungsNr, [KostenArt] = @KostenArt, [V"& _ 
                "erpackungsMenge] = @VerpackungsMenge, [RevKürzel] = @RevKürzel, [RevNummer] = @Re"& _ 
                "vNummer, [EigenerTextVorhanden] = @EigenerTextVorhanden, [Verkauft] = @Verkauft, "& _ 
                "[SuchWortSatzNummer] = @SuchWortSatzNummer, [DurchSchnittsPreis] = @DurchSchnitts"& _ 
                "Preis, [Kennung] = @Kennung, [LetztEKDatum] = @LetztEKDatum, [Mwst] = @Mwst, [Bes"& _ 
                "tellen_BeiHkz] = @Bestellen_BeiHkz, [LohnMinutenManuell] = @LohnMinutenManuell, ["& _ 
                "LangTextDisabled] = @LangTextDisabled, [LetzterEk] = @LetzterEk, [HerstellerNr] ="& _ 
                " @HerstellerNr, [ZuschlGr] = @ZuschlGr, [LangTextImmerDrucken] = @LangTextImmerDr"& _ 
                "ucken, [WurdeVerkauft] = @WurdeVerkauft, [EigeneLohnminuten] = @EigeneLohnminute"& _ 
                "n, [LetzterBrutto] = @LetzterBrutto, [LetzterNetto] = @LetzterNetto, [LetzterWerk"& _ 
                "s] = @LetzterWerks, [LetztePreispflege] = @LetztePreispflege, [LetzterEKMulti] = "& _ 
                "@LetzterEKMulti, [Kostenstelle] = @Kostenstelle, [RegieZuschlagsMultiFest] = @Reg"& _ 
                "ieZuschlagsMultiFest, [AuftragZuschlagsMultiFest] = @AuftragZuschlagsMultiFest, ["& _ 
                "ArtikelMemo] = @ArtikelMemo, [Para35Anteil] = @Para35Anteil, [Gelöscht] = @Gelösc"& _ 
                "ht, [LöschDatum] = @LöschDatum, [Gewicht] = @Gewicht, [ZollNummer] = @ZollNummer,"& _ 
                " [eCIATss] = @eCIATss, [PraefUrsprung] = @PraefUrsprung, [HandelUrsprung] = @Hand"& _ 
                "elUrsprung, [HauptArtikel] = @HauptArtikel, [Notiz_anzeigen] = @Notiz_anzeigen WH"& _ 
                "ERE (([Nummer] = @Original_Nummer) AND ((@IsNull_Zeitmarke = 1 AND [Zeitmarke] I"& _ 
                "S NULL) OR ([Zeitmarke] = @Original_Zeitmarke)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT Nummer, B"& _ 
                "estellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, MengenEinheit, Matc"& _ 
                "hCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Verarbeit1, Verarbei"& _ 
                "t2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag, VKListe, EKFest"& _ 
                ", VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, PreisAenderungsDat"& _ 
                "um, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtikelNr, KatalogSeit"& _ 
                "e, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt, VerpackungsMeng"& _ 
                "e, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWortSatzNummer, Durc"& _ 
                "hSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz, LohnMinutenManuell"& _ 
                ", LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTextImmerDrucken, Zeit"& _ 
                "marke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, LetzterNetto, LetzterWerk"& _ 
                "s, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZuschlagsMultiFest, Auft"& _ 
                "ragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht, LöschDatum, Gewicht, "& _ 
                "ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptArtikel, Notiz_anzeigen "& _ 
                "FROM Artikel WHERE (Nummer = @Nummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Text3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Text3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisPer", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisPer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheit", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatchCode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Werks", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Werks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeit1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeit1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verarbeit2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verarbeit2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RabattGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RabattGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HauptWarenGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HauptWarenGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterWarenGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterWarenGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKListe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKListe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EKFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EKFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKListeFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKListeFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKZuschlagFest", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKZuschlagFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnlageDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnlageDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AenderungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AenderungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisAenderungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisAenderungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BewegungsDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BewegungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextKz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextKz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextSchluessel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextSchluessel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlternativeArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlternativeArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KatalogSeite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KatalogSeite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU_Kz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU_Kz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CU_Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CU_Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EuroArtikelNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EuroArtikelNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnbindungsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnbindungsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KostenArt", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KostenArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerpackungsMenge", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerpackungsMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RevKürzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RevKürzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RevNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RevNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigenerTextVorhanden", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigenerTextVorhanden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verkauft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchWortSatzNummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchWortSatzNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DurchSchnittsPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DurchSchnittsPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztEKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztEKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mwst", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mwst", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellen_BeiHkz", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellen_BeiHkz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenManuell", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenManuell", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextDisabled", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextDisabled", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterEk", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterEk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HerstellerNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HerstellerNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlGr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlGr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LangTextImmerDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LangTextImmerDrucken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WurdeVerkauft", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WurdeVerkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigeneLohnminuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigeneLohnminuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterBrutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterBrutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterNetto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterNetto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterWerks", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterWerks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztePreispflege", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztePreispflege", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetzterEKMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetzterEKMulti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kostenstelle", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kostenstelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RegieZuschlagsMultiFest", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RegieZuschlagsMultiFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragZuschlagsMultiFest", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragZuschlagsMultiFest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelMemo", Global.System.Data.SqlDbType.NText, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelMemo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gelöscht", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gelöscht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LöschDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LöschDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZollNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZollNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eCIATss", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "eCIATss", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PraefUrsprung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PraefUrsprung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HandelUrsprung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HandelUrsprung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HauptArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HauptArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Notiz_anzeigen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Notiz_anzeigen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Quatero.ProjektRegieauftrag.Basis.My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Nummer, BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, Men"& _ 
                "genEinheit, MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Vera"& _ 
                "rbeit1, Verarbeit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag"& _ 
                ", VKListe, EKFest, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, Pr"& _ 
                "eisAenderungsDatum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtik"& _ 
                "elNr, KatalogSeite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt"& _ 
                ", VerpackungsMenge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWo"& _ 
                "rtSatzNummer, DurchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz,"& _ 
                " LohnMinutenManuell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTe"& _ 
                "xtImmerDrucken, Zeitmarke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, Letz"& _ 
                "terNetto, LetzterWerks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZus"& _ 
                "chlagsMultiFest, AuftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht,"& _ 
                " LöschDatum, Gewicht, ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptA"& _ 
                "rtikel, Notiz_anzeigen FROM dbo.Artikel"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT Nummer, BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, Men"& _ 
                "genEinheit, MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Vera"& _ 
                "rbeit1, Verarbeit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag"& _ 
                ", VKListe, EKFest, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, Pr"& _ 
                "eisAenderungsDatum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtik"& _ 
                "elNr, KatalogSeite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt"& _ 
                ", VerpackungsMenge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWo"& _ 
                "rtSatzNummer, DurchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz,"& _ 
                " LohnMinutenManuell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTe"& _ 
                "xtImmerDrucken, Zeitmarke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, Letz"& _ 
                "terNetto, LetzterWerks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZus"& _ 
                "chlagsMultiFest, AuftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht,"& _ 
                " LöschDatum, Gewicht, ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptA"& _ 
                "rtikel, Notiz_anzeigen FROM dbo.Artikel WHERE HKZ=@HKZ AND BestellNr=@BestellNr"& _ 
                ""
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNr", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT Nummer, BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, Men"& _ 
                "genEinheit, MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Vera"& _ 
                "rbeit1, Verarbeit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag"& _ 
                ", VKListe, EKFest, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, Pr"& _ 
                "eisAenderungsDatum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtik"& _ 
                "elNr, KatalogSeite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt"& _ 
                ", VerpackungsMenge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWo"& _ 
                "rtSatzNummer, DurchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz,"& _ 
                " LohnMinutenManuell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTe"& _ 
                "xtImmerDrucken, Zeitmarke, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, Letz"& _ 
                "terNetto, LetzterWerks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZus"& _ 
                "chlagsMultiFest, AuftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht,"& _ 
                " LöschDatum, Gewicht, ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptA"& _ 
                "rtikel, Notiz_anzeigen FROM dbo.Artikel WHERE Nummer=@Nummer"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblArtikel.ArtikelDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByHKZ_BestellNr(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal HKZ As String, ByVal BestellNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (HKZ Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HKZ")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(HKZ,String)
            End If
            If (BestellNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BestellNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BestellNr,String)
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
        Public Overloads Overridable Function GetDataByHKZ_BestellNr(ByVal HKZ As String, ByVal BestellNr As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (HKZ Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HKZ")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(HKZ,String)
            End If
            If (BestellNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BestellNr")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BestellNr,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByNummer(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal Nummer As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Nummer,Integer)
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
        Public Overloads Overridable Function GetDataByNummer(ByVal Nummer As Integer) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Nummer,Integer)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblArtikel.ArtikelDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblArtikel) As Integer
            Return Me.Adapter.Update(dataSet, "Artikel")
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
        Public Overloads Overridable Function Delete(ByVal Original_Nummer As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Nummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal BestellNr As String,  _
                    ByVal HKZ As String,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Text3 As String,  _
                    ByVal PreisPer As Global.System.Nullable(Of Short),  _
                    ByVal MengenEinheit As String,  _
                    ByVal MatchCode As String,  _
                    ByVal Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Netto As Global.System.Nullable(Of Double),  _
                    ByVal Werks As Global.System.Nullable(Of Double),  _
                    ByVal LohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal EKMulti As Global.System.Nullable(Of Double),  _
                    ByVal VKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Verarbeit1 As String,  _
                    ByVal Verarbeit2 As String,  _
                    ByVal RabattGr As String,  _
                    ByVal HauptWarenGruppe As String,  _
                    ByVal UnterWarenGruppe As String,  _
                    ByVal EK As Global.System.Nullable(Of Double),  _
                    ByVal VKZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal VKListe As Global.System.Nullable(Of Double),  _
                    ByVal EKFest As Boolean,  _
                    ByVal VKListeFest As Boolean,  _
                    ByVal VKZuschlagFest As Boolean,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal PreisAenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal BewegungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal TextKz As Global.System.Nullable(Of Short),  _
                    ByVal LangTextSchluessel As String,  _
                    ByVal AlternativeArtikelNr As String,  _
                    ByVal KatalogSeite As String,  _
                    ByVal CU As String,  _
                    ByVal CU_Kz As Global.System.Nullable(Of Short),  _
                    ByVal CU_Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal EuroArtikelNr As String,  _
                    ByVal AnbindungsNr As String,  _
                    ByVal KostenArt As Global.System.Nullable(Of Short),  _
                    ByVal VerpackungsMenge As Global.System.Nullable(Of Short),  _
                    ByVal RevKürzel As String,  _
                    ByVal RevNummer As String,  _
                    ByVal EigenerTextVorhanden As Boolean,  _
                    ByVal Verkauft As Global.System.Nullable(Of Double),  _
                    ByVal SuchWortSatzNummer As Global.System.Nullable(Of Integer),  _
                    ByVal DurchSchnittsPreis As Global.System.Nullable(Of Double),  _
                    ByVal Kennung As Global.System.Nullable(Of Integer),  _
                    ByVal LetztEKDatum As Global.System.Nullable(Of Date),  _
                    ByVal Mwst As String,  _
                    ByVal Bestellen_BeiHkz As String,  _
                    ByVal LohnMinutenManuell As Boolean,  _
                    ByVal LangTextDisabled As Boolean,  _
                    ByVal LetzterEk As Global.System.Nullable(Of Double),  _
                    ByVal HerstellerNr As String,  _
                    ByVal ZuschlGr As String,  _
                    ByVal LangTextImmerDrucken As Boolean,  _
                    ByVal WurdeVerkauft As Boolean,  _
                    ByVal EigeneLohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal LetzterBrutto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterNetto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterWerks As Global.System.Nullable(Of Double),  _
                    ByVal LetztePreispflege As Global.System.Nullable(Of Date),  _
                    ByVal LetzterEKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Kostenstelle As String,  _
                    ByVal RegieZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal AuftragZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal ArtikelMemo As String,  _
                    ByVal Para35Anteil As Global.System.Nullable(Of Double),  _
                    ByVal Gelöscht As Boolean,  _
                    ByVal LöschDatum As Global.System.Nullable(Of Date),  _
                    ByVal Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal ZollNummer As String,  _
                    ByVal eCIATss As String,  _
                    ByVal PraefUrsprung As String,  _
                    ByVal HandelUrsprung As String,  _
                    ByVal HauptArtikel As Boolean,  _
                    ByVal Notiz_anzeigen As Boolean) As Integer
            If (BestellNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BestellNr")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(BestellNr,String)
            End If
            If (HKZ Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HKZ")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(HKZ,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(ArtikelNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Text3,String)
            End If
            If (PreisPer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PreisPer.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(MengenEinheit,String)
            End If
            If (MatchCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(MatchCode,String)
            End If
            If (Brutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Brutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Netto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Werks.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Werks.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (EKMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(EKMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (VKMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(VKMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Verarbeit1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Verarbeit1,String)
            End If
            If (Verarbeit2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Verarbeit2,String)
            End If
            If (RabattGr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(RabattGr,String)
            End If
            If (HauptWarenGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(HauptWarenGruppe,String)
            End If
            If (UnterWarenGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(UnterWarenGruppe,String)
            End If
            If (EK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(EK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (VKZuschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(VKZuschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (VKListe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(VKListe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(EKFest,Boolean)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(VKListeFest,Boolean)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(VKZuschlagFest,Boolean)
            If (AnlageDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(AnlageDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (AenderungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(AenderungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (PreisAenderungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(PreisAenderungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (BewegungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(BewegungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (TextKz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(TextKz.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (LangTextSchluessel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(LangTextSchluessel,String)
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(AlternativeArtikelNr,String)
            End If
            If (KatalogSeite Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(KatalogSeite,String)
            End If
            If (CU Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(CU,String)
            End If
            If (CU_Kz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(CU_Kz.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (CU_Gewicht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(CU_Gewicht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (EuroArtikelNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(EuroArtikelNr,String)
            End If
            If (AnbindungsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(AnbindungsNr,String)
            End If
            If (KostenArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(KostenArt.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (VerpackungsMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(VerpackungsMenge.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (RevKürzel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(RevKürzel,String)
            End If
            If (RevNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(RevNummer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(EigenerTextVorhanden,Boolean)
            If (Verkauft.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Verkauft.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (SuchWortSatzNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(SuchWortSatzNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (DurchSchnittsPreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(DurchSchnittsPreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Kennung.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (LetztEKDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(LetztEKDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Mwst Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Mwst,String)
            End If
            If (Bestellen_BeiHkz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Bestellen_BeiHkz,String)
            End If
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(LohnMinutenManuell,Boolean)
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(LangTextDisabled,Boolean)
            If (LetzterEk.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(LetzterEk.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (HerstellerNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(HerstellerNr,String)
            End If
            If (ZuschlGr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(ZuschlGr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(LangTextImmerDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(WurdeVerkauft,Boolean)
            If (EigeneLohnminuten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(EigeneLohnminuten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (LetzterBrutto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(LetzterBrutto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (LetzterNetto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(LetzterNetto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (LetzterWerks.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(LetzterWerks.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (LetztePreispflege.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(LetztePreispflege.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (LetzterEKMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(LetzterEKMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Kostenstelle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(Kostenstelle,String)
            End If
            If (RegieZuschlagsMultiFest.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(RegieZuschlagsMultiFest.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (AuftragZuschlagsMultiFest.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(AuftragZuschlagsMultiFest.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (ArtikelMemo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(ArtikelMemo,String)
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(69).Value = CType(Gelöscht,Boolean)
            If (LöschDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(LöschDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Gewicht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(Gewicht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (ZollNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(ZollNummer,String)
            End If
            If (eCIATss Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(eCIATss,String)
            End If
            If (PraefUrsprung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(PraefUrsprung,String)
            End If
            If (HandelUrsprung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(HandelUrsprung,String)
            End If
            Me.Adapter.InsertCommand.Parameters(76).Value = CType(HauptArtikel,Boolean)
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(Notiz_anzeigen,Boolean)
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
                    ByVal BestellNr As String,  _
                    ByVal HKZ As String,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Text3 As String,  _
                    ByVal PreisPer As Global.System.Nullable(Of Short),  _
                    ByVal MengenEinheit As String,  _
                    ByVal MatchCode As String,  _
                    ByVal Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Netto As Global.System.Nullable(Of Double),  _
                    ByVal Werks As Global.System.Nullable(Of Double),  _
                    ByVal LohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal EKMulti As Global.System.Nullable(Of Double),  _
                    ByVal VKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Verarbeit1 As String,  _
                    ByVal Verarbeit2 As String,  _
                    ByVal RabattGr As String,  _
                    ByVal HauptWarenGruppe As String,  _
                    ByVal UnterWarenGruppe As String,  _
                    ByVal EK As Global.System.Nullable(Of Double),  _
                    ByVal VKZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal VKListe As Global.System.Nullable(Of Double),  _
                    ByVal EKFest As Boolean,  _
                    ByVal VKListeFest As Boolean,  _
                    ByVal VKZuschlagFest As Boolean,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal PreisAenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal BewegungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal TextKz As Global.System.Nullable(Of Short),  _
                    ByVal LangTextSchluessel As String,  _
                    ByVal AlternativeArtikelNr As String,  _
                    ByVal KatalogSeite As String,  _
                    ByVal CU As String,  _
                    ByVal CU_Kz As Global.System.Nullable(Of Short),  _
                    ByVal CU_Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal EuroArtikelNr As String,  _
                    ByVal AnbindungsNr As String,  _
                    ByVal KostenArt As Global.System.Nullable(Of Short),  _
                    ByVal VerpackungsMenge As Global.System.Nullable(Of Short),  _
                    ByVal RevKürzel As String,  _
                    ByVal RevNummer As String,  _
                    ByVal EigenerTextVorhanden As Boolean,  _
                    ByVal Verkauft As Global.System.Nullable(Of Double),  _
                    ByVal SuchWortSatzNummer As Global.System.Nullable(Of Integer),  _
                    ByVal DurchSchnittsPreis As Global.System.Nullable(Of Double),  _
                    ByVal Kennung As Global.System.Nullable(Of Integer),  _
                    ByVal LetztEKDatum As Global.System.Nullable(Of Date),  _
                    ByVal Mwst As String,  _
                    ByVal Bestellen_BeiHkz As String,  _
                    ByVal LohnMinutenManuell As Boolean,  _
                    ByVal LangTextDisabled As Boolean,  _
                    ByVal LetzterEk As Global.System.Nullable(Of Double),  _
                    ByVal HerstellerNr As String,  _
                    ByVal ZuschlGr As String,  _
                    ByVal LangTextImmerDrucken As Boolean,  _
                    ByVal WurdeVerkauft As Boolean,  _
                    ByVal EigeneLohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal LetzterBrutto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterNetto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterWerks As Global.System.Nullable(Of Double),  _
                    ByVal LetztePreispflege As Global.System.Nullable(Of Date),  _
                    ByVal LetzterEKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Kostenstelle As String,  _
                    ByVal RegieZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal AuftragZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal ArtikelMemo As String,  _
                    ByVal Para35Anteil As Global.System.Nullable(Of Double),  _
                    ByVal Gelöscht As Boolean,  _
                    ByVal LöschDatum As Global.System.Nullable(Of Date),  _
                    ByVal Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal ZollNummer As String,  _
                    ByVal eCIATss As String,  _
                    ByVal PraefUrsprung As String,  _
                    ByVal HandelUrsprung As String,  _
                    ByVal HauptArtikel As Boolean,  _
                    ByVal Notiz_anzeigen As Boolean,  _
                    ByVal Original_Nummer As Integer,  _
                    ByVal Original_Zeitmarke() As Byte,  _
                    ByVal Nummer As Integer) As Integer
            If (BestellNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BestellNr")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(BestellNr,String)
            End If
            If (HKZ Is Nothing) Then
                Throw New Global.System.ArgumentNullException("HKZ")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(HKZ,String)
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ArtikelNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Text3,String)
            End If
            If (PreisPer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PreisPer.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(MengenEinheit,String)
            End If
            If (MatchCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(MatchCode,String)
            End If
            If (Brutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Brutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Werks.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Werks.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (EKMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(EKMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (VKMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(VKMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Verarbeit1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Verarbeit1,String)
            End If
            If (Verarbeit2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Verarbeit2,String)
            End If
            If (RabattGr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(RabattGr,String)
            End If
            If (HauptWarenGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(HauptWarenGruppe,String)
            End If
            If (UnterWarenGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(UnterWarenGruppe,String)
            End If
            If (EK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(EK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (VKZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(VKZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (VKListe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(VKListe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(EKFest,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(VKListeFest,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(VKZuschlagFest,Boolean)
            If (AnlageDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(AnlageDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (AenderungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(AenderungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (PreisAenderungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(PreisAenderungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (BewegungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(BewegungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (TextKz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(TextKz.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (LangTextSchluessel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(LangTextSchluessel,String)
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(AlternativeArtikelNr,String)
            End If
            If (KatalogSeite Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(KatalogSeite,String)
            End If
            If (CU Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CU,String)
            End If
            If (CU_Kz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(CU_Kz.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (CU_Gewicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(CU_Gewicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (EuroArtikelNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(EuroArtikelNr,String)
            End If
            If (AnbindungsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(AnbindungsNr,String)
            End If
            If (KostenArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(KostenArt.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (VerpackungsMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(VerpackungsMenge.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (RevKürzel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(RevKürzel,String)
            End If
            If (RevNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(RevNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(EigenerTextVorhanden,Boolean)
            If (Verkauft.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Verkauft.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (SuchWortSatzNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(SuchWortSatzNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (DurchSchnittsPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(DurchSchnittsPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Kennung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Kennung.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (LetztEKDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(LetztEKDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (Mwst Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Mwst,String)
            End If
            If (Bestellen_BeiHkz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Bestellen_BeiHkz,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(LohnMinutenManuell,Boolean)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(LangTextDisabled,Boolean)
            If (LetzterEk.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(LetzterEk.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (HerstellerNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(HerstellerNr,String)
            End If
            If (ZuschlGr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ZuschlGr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(LangTextImmerDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(WurdeVerkauft,Boolean)
            If (EigeneLohnminuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(EigeneLohnminuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (LetzterBrutto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(LetzterBrutto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (LetzterNetto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(LetzterNetto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (LetzterWerks.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(LetzterWerks.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (LetztePreispflege.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(LetztePreispflege.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (LetzterEKMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(LetzterEKMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Kostenstelle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Kostenstelle,String)
            End If
            If (RegieZuschlagsMultiFest.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(RegieZuschlagsMultiFest.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (AuftragZuschlagsMultiFest.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(AuftragZuschlagsMultiFest.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (ArtikelMemo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(ArtikelMemo,String)
            End If
            If (Para35Anteil.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Para35Anteil.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Gelöscht,Boolean)
            If (LöschDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(LöschDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Gewicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Gewicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (ZollNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(ZollNummer,String)
            End If
            If (eCIATss Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(eCIATss,String)
            End If
            If (PraefUrsprung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(PraefUrsprung,String)
            End If
            If (HandelUrsprung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(HandelUrsprung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(HauptArtikel,Boolean)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Notiz_anzeigen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_Nummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_Zeitmarke,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Nummer,Integer)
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
                    ByVal BestellNr As String,  _
                    ByVal HKZ As String,  _
                    ByVal ArtikelNummer As String,  _
                    ByVal Text1 As String,  _
                    ByVal Text2 As String,  _
                    ByVal Text3 As String,  _
                    ByVal PreisPer As Global.System.Nullable(Of Short),  _
                    ByVal MengenEinheit As String,  _
                    ByVal MatchCode As String,  _
                    ByVal Brutto As Global.System.Nullable(Of Double),  _
                    ByVal Netto As Global.System.Nullable(Of Double),  _
                    ByVal Werks As Global.System.Nullable(Of Double),  _
                    ByVal LohnMinuten As Global.System.Nullable(Of Double),  _
                    ByVal EKMulti As Global.System.Nullable(Of Double),  _
                    ByVal VKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Verarbeit1 As String,  _
                    ByVal Verarbeit2 As String,  _
                    ByVal RabattGr As String,  _
                    ByVal HauptWarenGruppe As String,  _
                    ByVal UnterWarenGruppe As String,  _
                    ByVal EK As Global.System.Nullable(Of Double),  _
                    ByVal VKZuschlag As Global.System.Nullable(Of Double),  _
                    ByVal VKListe As Global.System.Nullable(Of Double),  _
                    ByVal EKFest As Boolean,  _
                    ByVal VKListeFest As Boolean,  _
                    ByVal VKZuschlagFest As Boolean,  _
                    ByVal AnlageDatum As Global.System.Nullable(Of Date),  _
                    ByVal AenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal PreisAenderungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal BewegungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal TextKz As Global.System.Nullable(Of Short),  _
                    ByVal LangTextSchluessel As String,  _
                    ByVal AlternativeArtikelNr As String,  _
                    ByVal KatalogSeite As String,  _
                    ByVal CU As String,  _
                    ByVal CU_Kz As Global.System.Nullable(Of Short),  _
                    ByVal CU_Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal EuroArtikelNr As String,  _
                    ByVal AnbindungsNr As String,  _
                    ByVal KostenArt As Global.System.Nullable(Of Short),  _
                    ByVal VerpackungsMenge As Global.System.Nullable(Of Short),  _
                    ByVal RevKürzel As String,  _
                    ByVal RevNummer As String,  _
                    ByVal EigenerTextVorhanden As Boolean,  _
                    ByVal Verkauft As Global.System.Nullable(Of Double),  _
                    ByVal SuchWortSatzNummer As Global.System.Nullable(Of Integer),  _
                    ByVal DurchSchnittsPreis As Global.System.Nullable(Of Double),  _
                    ByVal Kennung As Global.System.Nullable(Of Integer),  _
                    ByVal LetztEKDatum As Global.System.Nullable(Of Date),  _
                    ByVal Mwst As String,  _
                    ByVal Bestellen_BeiHkz As String,  _
                    ByVal LohnMinutenManuell As Boolean,  _
                    ByVal LangTextDisabled As Boolean,  _
                    ByVal LetzterEk As Global.System.Nullable(Of Double),  _
                    ByVal HerstellerNr As String,  _
                    ByVal ZuschlGr As String,  _
                    ByVal LangTextImmerDrucken As Boolean,  _
                    ByVal WurdeVerkauft As Boolean,  _
                    ByVal EigeneLohnminuten As Global.System.Nullable(Of Double),  _
                    ByVal LetzterBrutto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterNetto As Global.System.Nullable(Of Double),  _
                    ByVal LetzterWerks As Global.System.Nullable(Of Double),  _
                    ByVal LetztePreispflege As Global.System.Nullable(Of Date),  _
                    ByVal LetzterEKMulti As Global.System.Nullable(Of Double),  _
                    ByVal Kostenstelle As String,  _
                    ByVal RegieZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal AuftragZuschlagsMultiFest As Global.System.Nullable(Of Double),  _
                    ByVal ArtikelMemo As String,  _
                    ByVal Para35Anteil As Global.System.Nullable(Of Double),  _
                    ByVal Gelöscht As Boolean,  _
                    ByVal LöschDatum As Global.System.Nullable(Of Date),  _
                    ByVal Gewicht As Global.System.Nullable(Of Double),  _
                    ByVal ZollNummer As String,  _
                    ByVal eCIATss As String,  _
                    ByVal PraefUrsprung As String,  _
                    ByVal HandelUrsprung As String,  _
                    ByVal HauptArtikel As Boolean,  _
                    ByVal Notiz_anzeigen As Boolean,  _
                    ByVal Original_Nummer As Integer,  _
                    ByVal Original_Zeitmarke() As Byte) As Integer
            Return Me.Update(BestellNr, HKZ, ArtikelNummer, Text1, Text2, Text3, PreisPer, MengenEinheit, MatchCode, Brutto, Netto, Werks, LohnMinuten, EKMulti, VKMulti, Verarbeit1, Verarbeit2, RabattGr, HauptWarenGruppe, UnterWarenGruppe, EK, VKZuschlag, VKListe, EKFest, VKListeFest, VKZuschlagFest, AnlageDatum, AenderungsDatum, PreisAenderungsDatum, BewegungsDatum, TextKz, LangTextSchluessel, AlternativeArtikelNr, KatalogSeite, CU, CU_Kz, CU_Gewicht, EuroArtikelNr, AnbindungsNr, KostenArt, VerpackungsMenge, RevKürzel, RevNummer, EigenerTextVorhanden, Verkauft, SuchWortSatzNummer, DurchSchnittsPreis, Kennung, LetztEKDatum, Mwst, Bestellen_BeiHkz, LohnMinutenManuell, LangTextDisabled, LetzterEk, HerstellerNr, ZuschlGr, LangTextImmerDrucken, WurdeVerkauft, EigeneLohnminuten, LetzterBrutto, LetzterNetto, LetzterWerks, LetztePreispflege, LetzterEKMulti, Kostenstelle, RegieZuschlagsMultiFest, AuftragZuschlagsMultiFest, ArtikelMemo, Para35Anteil, Gelöscht, LöschDatum, Gewicht, ZollNummer, eCIATss, PraefUrsprung, HandelUrsprung, HauptArtikel, Notiz_anzeigen, Original_Nummer, Original_Zeitmarke, Original_Nummer)
        End Function
    End Class
    
End Namespace
