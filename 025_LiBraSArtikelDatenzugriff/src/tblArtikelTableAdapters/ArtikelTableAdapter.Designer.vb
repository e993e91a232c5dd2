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
            tableMapping.DataSetTable = "Artikel"
            tableMapping.ColumnMappings.Add("Artikelident", "Artikelident")
            tableMapping.ColumnMappings.Add("ArtikelArt", "ArtikelArt")
            tableMapping.ColumnMappings.Add("ISBN", "ISBN")
            tableMapping.ColumnMappings.Add("EigeneArtikelNummer", "EigeneArtikelNummer")
            tableMapping.ColumnMappings.Add("Artikelnummer", "Artikelnummer")
            tableMapping.ColumnMappings.Add("VerlagStammNr", "VerlagStammNr")
            tableMapping.ColumnMappings.Add("Warengruppe", "Warengruppe")
            tableMapping.ColumnMappings.Add("Matchcode", "Matchcode")
            tableMapping.ColumnMappings.Add("Bezeichnung", "Bezeichnung")
            tableMapping.ColumnMappings.Add("EK", "EK")
            tableMapping.ColumnMappings.Add("Letzter EK", "Letzter EK")
            tableMapping.ColumnMappings.Add("Austausch EK", "Austausch EK")
            tableMapping.ColumnMappings.Add("Aktiv", "Aktiv")
            tableMapping.ColumnMappings.Add("Bestellen", "Bestellen")
            tableMapping.ColumnMappings.Add("MWST", "MWST")
            tableMapping.ColumnMappings.Add("Verkauft", "Verkauft")
            tableMapping.ColumnMappings.Add("MIN Bestand", "MIN Bestand")
            tableMapping.ColumnMappings.Add("Max Bestand", "Max Bestand")
            tableMapping.ColumnMappings.Add("Opt Bestand", "Opt Bestand")
            tableMapping.ColumnMappings.Add("VK", "VK")
            tableMapping.ColumnMappings.Add("Preisinfo", "Preisinfo")
            tableMapping.ColumnMappings.Add("Bestand", "Bestand")
            tableMapping.ColumnMappings.Add("GesZugang", "GesZugang")
            tableMapping.ColumnMappings.Add("GesAbgang", "GesAbgang")
            tableMapping.ColumnMappings.Add("Lieferzeit", "Lieferzeit")
            tableMapping.ColumnMappings.Add("EinheitText", "EinheitText")
            tableMapping.ColumnMappings.Add("VerpackEinh", "VerpackEinh")
            tableMapping.ColumnMappings.Add("LetztEKDatum", "LetztEKDatum")
            tableMapping.ColumnMappings.Add("LetztVKDatum", "LetztVKDatum")
            tableMapping.ColumnMappings.Add("Autor", "Autor")
            tableMapping.ColumnMappings.Add("Untertitel", "Untertitel")
            tableMapping.ColumnMappings.Add("Verlag", "Verlag")
            tableMapping.ColumnMappings.Add("Auflage", "Auflage")
            tableMapping.ColumnMappings.Add("Reihe", "Reihe")
            tableMapping.ColumnMappings.Add("Einband", "Einband")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            tableMapping.ColumnMappings.Add("BandNr", "BandNr")
            tableMapping.ColumnMappings.Add("TBA_Kürzel", "TBA_Kürzel")
            tableMapping.ColumnMappings.Add("ErschJahr", "ErschJahr")
            tableMapping.ColumnMappings.Add("LagerFach", "LagerFach")
            tableMapping.ColumnMappings.Add("Gewicht", "Gewicht")
            tableMapping.ColumnMappings.Add("Höhe", "Höhe")
            tableMapping.ColumnMappings.Add("breite", "breite")
            tableMapping.ColumnMappings.Add("Tiefe", "Tiefe")
            tableMapping.ColumnMappings.Add("Konto", "Konto")
            tableMapping.ColumnMappings.Add("VK_Empfohlen", "VK_Empfohlen")
            tableMapping.ColumnMappings.Add("EindeutigeZuweisung", "EindeutigeZuweisung")
            tableMapping.ColumnMappings.Add("Lohn", "Lohn")
            tableMapping.ColumnMappings.Add("AE", "AE")
            tableMapping.ColumnMappings.Add("BauteilIdent", "BauteilIdent")
            tableMapping.ColumnMappings.Add("BildNr", "BildNr")
            tableMapping.ColumnMappings.Add("WarGrIndex", "WarGrIndex")
            tableMapping.ColumnMappings.Add("ISBN_Text", "ISBN_Text")
            tableMapping.ColumnMappings.Add("EAN_Doppelt", "EAN_Doppelt")
            tableMapping.ColumnMappings.Add("LastUpdate", "LastUpdate")
            tableMapping.ColumnMappings.Add("Seiten", "Seiten")
            tableMapping.ColumnMappings.Add("SeitenText", "SeitenText")
            tableMapping.ColumnMappings.Add("Barsortiment", "Barsortiment")
            tableMapping.ColumnMappings.Add("VK_EUR", "VK_EUR")
            tableMapping.ColumnMappings.Add("VK_blockieren", "VK_blockieren")
            tableMapping.ColumnMappings.Add("Artikel_blockieren", "Artikel_blockieren")
            tableMapping.ColumnMappings.Add("Verleihartikel", "Verleihartikel")
            tableMapping.ColumnMappings.Add("VerleihPreisGruppe", "VerleihPreisGruppe")
            tableMapping.ColumnMappings.Add("Im_Verleih_Vorhanden", "Im_Verleih_Vorhanden")
            tableMapping.ColumnMappings.Add("SkontoFähig", "SkontoFähig")
            tableMapping.ColumnMappings.Add("KatalogArtikelNummer", "KatalogArtikelNummer")
            tableMapping.ColumnMappings.Add("Groesse", "Groesse")
            tableMapping.ColumnMappings.Add("Preisbindung", "Preisbindung")
            tableMapping.ColumnMappings.Add("Rabattierbar", "Rabattierbar")
            tableMapping.ColumnMappings.Add("AlterPreis", "AlterPreis")
            tableMapping.ColumnMappings.Add("Warengruppe_Blockieren", "Warengruppe_Blockieren")
            tableMapping.ColumnMappings.Add("Matchcode_Blockieren", "Matchcode_Blockieren")
            tableMapping.ColumnMappings.Add("Artikel_deaktiv", "Artikel_deaktiv")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("WarengruppeGeliefert", "WarengruppeGeliefert")
            tableMapping.ColumnMappings.Add("VerlagGeliefert", "VerlagGeliefert")
            tableMapping.ColumnMappings.Add("Artikel_AutoBest", "Artikel_AutoBest")
            tableMapping.ColumnMappings.Add("AutoBestBestand", "AutoBestBestand")
            tableMapping.ColumnMappings.Add("Verlag_Org", "Verlag_Org")
            tableMapping.ColumnMappings.Add("KasseAnz", "KasseAnz")
            tableMapping.ColumnMappings.Add("BratavanRegal", "BratavanRegal")
            tableMapping.ColumnMappings.Add("BundleBlockieren", "BundleBlockieren")
            tableMapping.ColumnMappings.Add("PushArtikel", "PushArtikel")
            tableMapping.ColumnMappings.Add("VerlagzusammenschlussBezeichnung", "VerlagzusammenschlussBezeichnung")
            tableMapping.ColumnMappings.Add("MindestBestellMenge", "MindestBestellMenge")
            tableMapping.ColumnMappings.Add("AnzahlungsArtikel", "AnzahlungsArtikel")
            tableMapping.ColumnMappings.Add("ListenEK", "ListenEK")
            tableMapping.ColumnMappings.Add("isEbook", "isEbook")
            tableMapping.ColumnMappings.Add("ebookFormat", "ebookFormat")
            tableMapping.ColumnMappings.Add("Kommissionsware", "Kommissionsware")
            tableMapping.ColumnMappings.Add("GLN_Lieferant", "GLN_Lieferant")
            tableMapping.ColumnMappings.Add("Verlag_Blockieren", "Verlag_Blockieren")
            tableMapping.ColumnMappings.Add("UseRundungID", "UseRundungID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Artikel] WHERE (([Artikelident] = @Original_Artikelident) AND ([Zeit"& _ 
                "marke] = @Original_Zeitmarke))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Artikelident", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelident", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Artikel] ([ArtikelArt], [ISBN], [EigeneArtikelNummer], [Artikelnumme"& _ 
                "r], [VerlagStammNr], [Warengruppe], [Matchcode], [Bezeichnung], [EK], [Letzter EK"& _ 
                "], [Austausch EK], [Aktiv], [Bestellen], [MWST], [Verkauft], [MIN Bestand], [Max"& _ 
                " Bestand], [Opt Bestand], [VK], [Preisinfo], [Bestand], [GesZugang], [GesAbgang]"& _ 
                ", [Lieferzeit], [EinheitText], [VerpackEinh], [LetztEKDatum], [LetztVKDatum], [Au"& _ 
                "tor], [Untertitel], [Verlag], [Auflage], [Reihe], [Einband], [Bemerkung], [BandN"& _ 
                "r], [TBA_Kürzel], [ErschJahr], [LagerFach], [Gewicht], [Höhe], [breite], [Tiefe]"& _ 
                ", [Konto], [VK_Empfohlen], [EindeutigeZuweisung], [Lohn], [AE], [BauteilIdent], ["& _ 
                "BildNr], [WarGrIndex], [ISBN_Text], [EAN_Doppelt], [LastUpdate], [Seiten], [Seit"& _ 
                "enText], [Barsortiment], [VK_EUR], [VK_blockieren], [Artikel_blockieren], [Verle"& _ 
                "ihartikel], [VerleihPreisGruppe], [Im_Verleih_Vorhanden], [SkontoFähig], [Katalo"& _ 
                "gArtikelNummer], [Groesse], [Preisbindung], [Rabattierbar], [AlterPreis], [Wareng"& _ 
                "ruppe_Blockieren], [Matchcode_Blockieren], [Artikel_deaktiv], [WarengruppeGelief"& _ 
                "ert], [VerlagGeliefert], [Artikel_AutoBest], [AutoBestBestand], [Verlag_Org], [K"& _ 
                "asseAnz], [BratavanRegal], [BundleBlockieren], [PushArtikel], [VerlagzusammenschlussBezeichnung], [Min"& _ 
                "destBestellMenge], [AnzahlungsArtikel], [ListenEK], [isEbook], [ebookFormat], [K"& _ 
                "ommissionsware], [GLN_Lieferant], [Verlag_Blockieren], [UseRundungID]) VALUES (@"& _ 
                "ArtikelArt, @ISBN, @EigeneArtikelNummer, @Artikelnummer, @VerlagStammNr, @Waren"& _ 
                "gruppe, @Matchcode, @Bezeichnung, @EK, @Letzter_EK, @Austausch_EK, @Aktiv, @B"& _ 
                "estellen, @MWST, @Verkauft, @MIN_Bestand, @Max_Bestand, @Opt_Bestand, @VK, @Prei"& _ 
                "sinfo, @Bestand, @GesZugang, @GesAbgang, @Lieferzeit, @EinheitText, @VerpackEinh"& _ 
                ", @LetztEKDatum, @LetztVKDatum, @Autor, @Untertitel, @Verlag, @Auflage, @Reihe, "& _ 
                "@Einband, @Bemerkung, @BandNr, @TBA_Kürzel, @ErschJahr, @LagerFach, @Gewicht, @H"& _ 
                "öhe, @breite, @Tiefe, @Konto, @VK_Empfohlen, @EindeutigeZuweisung, @Lohn, @AE, @B"& _ 
                "auteilIdent, @BildNr, @WarGrIndex, @ISBN_Text, @EAN_Doppelt, @LastUpdate, @Seiten"& _ 
                ", @SeitenText, @Barsortiment, @VK_EUR, @VK_blockieren, @Artikel_blockieren, @Ver"& _ 
                "leihartikel, @VerleihPreisGruppe, @Im_Verleih_Vorhanden, @SkontoFähig, @KatalogA"& _ 
                "rtikelNummer, @Groesse, @Preisbindung, @Rabattierbar, @AlterPreis, @Warengruppe_"& _ 
                "Blockieren, @Matchcode_Blockieren, @Artikel_deaktiv, @WarengruppeGeliefert, @Ver"& _ 
                "lagGeliefert, @Artikel_AutoBest, @AutoBestBestand, @Verlag_Org, @KasseAnz, @Brat"& _ 
                "avanRegal, @BundleBlockieren, @PushArtikel, @VerlagzusammenschlussBezeichnung, @Min"& _ 
                "destBestellMenge, @AnzahlungsArtikel, @ListenEK, @isEbook, @ebookFormat, @Kommis"& _ 
                "sionsware, @GLN_Lieferant, @Verlag_Blockieren, @UseRundungID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SELECT Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, Verl"& _ 
                "agStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch EK]"& _ 
                ", Aktiv, Bestellen, MWST, Verkauft, [MIN Bestand], [Max Bestand], [Opt Bestand],"& _ 
                " VK, Preisinfo, Bestand, GesZugang, GesAbgang, Lieferzeit, EinheitText, VerpackEi"& _ 
                "nh, LetztEKDatum, LetztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einba"& _ 
                "nd, Bemerkung, BandNr, TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, "& _ 
                "Tiefe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr,"& _ 
                " WarGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, Barsortiment"& _ 
                ", VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihPreisGruppe,"& _ 
                " Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, Preisbindung,"& _ 
                " Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blockieren, Artikel"& _ 
                "_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, Artikel_AutoBest, Au"& _ 
                "toBestBestand, Verlag_Org, KasseAnz, BratavanRegal, BundleBlockieren, PushArtikel, "& _ 
                "VerlagzusammenschlussBezeichnung, MindestBestellMenge, AnzahlungsArtikel, ListenE"& _ 
                "K, isEbook, ebookFormat, Kommissionsware, GLN_Lieferant, Verlag_Blockieren, UseR"& _ 
                "undungID FROM Artikel WHERE (Artikelident = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigeneArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigeneArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikelnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagStammNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagStammNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Warengruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Warengruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Letzter_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Letzter EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Austausch_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Austausch EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWST", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verkauft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MIN_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MIN Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Max_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Max Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Opt_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Opt Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Preisinfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Preisinfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GesZugang", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GesZugang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GesAbgang", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GesAbgang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lieferzeit", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferzeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EinheitText", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinheitText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerpackEinh", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerpackEinh", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztEKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztEKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztVKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztVKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Autor", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Autor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Untertitel", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Untertitel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auflage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auflage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reihe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Reihe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einband", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einband", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BandNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BandNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TBA_Kürzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TBA_Kürzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErschJahr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErschJahr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerFach", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerFach", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Höhe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Höhe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@breite", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "breite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tiefe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tiefe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Konto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_Empfohlen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_Empfohlen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EindeutigeZuweisung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EindeutigeZuweisung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lohn", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AE", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BauteilIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauteilIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BildNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BildNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarGrIndex", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarGrIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN_Text", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN_Text", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EAN_Doppelt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EAN_Doppelt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUpdate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Seiten", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Seiten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SeitenText", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeitenText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Barsortiment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Barsortiment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_EUR", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_EUR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verleihartikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verleihartikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerleihPreisGruppe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerleihPreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Im_Verleih_Vorhanden", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Im_Verleih_Vorhanden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoFähig", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoFähig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KatalogArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KatalogArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groesse", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groesse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Preisbindung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Preisbindung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabattierbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabattierbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlterPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlterPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Warengruppe_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Warengruppe_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_deaktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_deaktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarengruppeGeliefert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarengruppeGeliefert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagGeliefert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagGeliefert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_AutoBest", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_AutoBest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestBestand", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestBestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag_Org", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag_Org", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KasseAnz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KasseAnz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BratavanRegal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BratavanRegal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BundleBlockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BundleBlockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PushArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PushArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagzusammenschlussBezeichnung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagzusammenschlussBezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MindestBestellMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MindestBestellMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlungsArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlungsArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ListenEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ListenEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@isEbook", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "isEbook", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ebookFormat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ebookFormat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kommissionsware", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommissionsware", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GLN_Lieferant", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GLN_Lieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UseRundungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UseRundungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Artikel] SET [ArtikelArt] = @ArtikelArt, [ISBN] = @ISBN, [EigeneArtikelNu"& _ 
                "mmer] = @EigeneArtikelNummer, [Artikelnummer] = @Artikelnummer, [VerlagStammNr] ="& _ 
                " @VerlagStammNr, [Warengruppe] = @Warengruppe, [Matchcode] = @Matchcode, [Bezeich"& _ 
                "nung] = @Bezeichnung, [EK] = @EK, [Letzter EK] = @Letzter_EK, [Austausch EK] = @A"& _ 
                "ustausch_EK, [Aktiv] = @Aktiv, [Bestellen] = @Bestellen, [MWST] = @MWST, [Verkauf"& _ 
                "t] = @Verkauft, [MIN Bestand] = @MIN_Bestand, [Max Bestand] = @Max_Bestand, [Opt "& _ 
                "Bestand] = @Opt_Bestand, [VK] = @VK, [Preisinfo] = @Preisinfo, [Bestand] = @Best"& _ 
                "and, [GesZugang] = @GesZugang, [GesAbgang] = @GesAbgang, [Lieferzeit] = @Lieferze"& _ 
                "it, [EinheitText] = @EinheitText, [VerpackEinh] = @VerpackEinh, [LetztEKDatum] = "& _ 
                "@LetztEKDatum, [LetztVKDatum] = @LetztVKDatum, [Autor] = @Autor, [Untertitel] = @"& _ 
                "Untertitel, [Verlag] = @Verlag, [Auflage] = @Auflage, [Reihe] = @Reihe, [Einband]"& _ 
                " = @Einband, [Bemerkung] = @Bemerkung, [BandNr] = @BandNr, [TBA_Kürzel] = @TBA_K"& _ 
                "ürzel, [ErschJahr] = @ErschJahr, [LagerFach] = @LagerFach, [Gewicht] = @Gewicht,"& _ 
                " [Höhe] = @Höhe, [breite] = @breite, [Tiefe] = @Tiefe, [Konto] = @Konto, [VK_Empf"& _ 
                "ohlen] = @VK_Empfohlen, [EindeutigeZuweisung] = @EindeutigeZuweisung, [Lohn] = @L"& _ 
                "ohn, [AE] = @AE, [BauteilIdent] = @BauteilIdent, [BildNr] = @BildNr, [WarGrIndex]"& _ 
                " = @WarGrIndex, [ISBN_Text] = @ISBN_Text, [EAN_Doppelt] = @EAN_Doppelt, [LastUpd"& _ 
                "ate] = @LastUpdate, [Seiten] = @Seiten, [SeitenText] = @SeitenText, [Barsortiment"& _ 
                "] = @Barsortiment, [VK_EUR] = @VK_EUR, [VK_blockieren] = @VK_blockieren, [Artikel"& _ 
                "_blockieren] = @Artikel_blockieren, [Verleihartikel] = @Verleihartikel, [Verleih"& _ 
                "PreisGruppe] = @VerleihPreisGruppe, [Im_Verleih_Vorhanden] = @Im_Verleih_Vorhand"& _ 
                "en, [SkontoFähig] = @SkontoFähig, [KatalogArtikelNummer] = @KatalogArtikelNummer"& _ 
                ", [Groesse] = @Groesse, [Preisbindung] = @Preisbindung, [Rabattierbar] = @Rabatti"& _ 
                "erbar, [AlterPreis] = @AlterPreis, [Warengruppe_Blockieren] = @Warengruppe_Blockie"& _ 
                "ren, [Matchcode_Blockieren] = @Matchcode_Blockieren, [Artikel_deaktiv] = @Artikel"& _ 
                "_deaktiv, [WarengruppeGeliefert] = @WarengruppeGeliefert, [VerlagGeliefert] = @Ve"& _ 
                "rlagGeliefert, [Artikel_AutoBest] = @Artikel_AutoBest, [AutoBestBestand] = @AutoB"& _ 
                "estBestand, [Verlag_Org] = @Verlag_Org, [KasseAnz] = @KasseAnz, [BratavanRegal] = @B"& _ 
                "ratavanRegal, [BundleBlockieren] = @BundleBlockieren, [PushArtikel] = @PushArtikel,"& _ 
                " [VerlagzusammenschlussBezeichnung] = @VerlagzusammenschlussBezeichnung, [Mindes"& _ 
                "tBestellMenge] = @MindestBestellMenge, [AnzahlungsArtikel] = @AnzahlungsArtikel,"& _ 
                " [ListenEK] = @ListenEK, [isEbook] = @isEbook, [ebookFormat] = @ebookFormat, [Kom"& _ 
                "missionsware] = @Kommissionsware, [GLN_Lieferant] = @GLN_Lieferant, [Verlag_Block"& _ 
                "ieren] = @Verlag_Blockieren, [UseRundungID] = @UseRundungID WHERE (([Artikelident]"& _ 
                " = @Original_Artikelident) AND ([Zeitmarke] = @Original_Zeitmarke));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT A"& _ 
                "rtikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, VerlagStammNr"& _ 
                ", Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch EK], Aktiv, "& _ 
                "Bestellen, MWST, Verkauft, [MIN Bestand], [Max Bestand], [Opt Bestand], VK, Prei"& _ 
                "sinfo, Bestand, GesZugang, GesAbgang, Lieferzeit, EinheitText, VerpackEinh, Letzt"& _ 
                "EKDatum, LetztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemer"& _ 
                "kung, BandNr, TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, Tiefe, Kon"& _ 
                "to, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, WarGrIndex"& _ 
                ", ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, Barsortiment, VK_EUR, V"& _ 
                "K_blockieren, Artikel_blockieren, Verleihartikel, VerleihPreisGruppe, Im_Verleih_"& _ 
                "Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, Preisbindung, Rabattierbar"& _ 
                ", AlterPreis, Warengruppe_Blockieren, Matchcode_Blockieren, Artikel_deaktiv, Zeit"& _ 
                "marke, WarengruppeGeliefert, VerlagGeliefert, Artikel_AutoBest, AutoBestBestand, "& _ 
                "Verlag_Org, KasseAnz, BratavanRegal, BundleBlockieren, PushArtikel, Verlagzusammens"& _ 
                "chlussBezeichnung, MindestBestellMenge, AnzahlungsArtikel, ListenEK, isEbook, ebook"& _ 
                "Format, Kommissionsware, GLN_Lieferant, Verlag_Blockieren, UseRundungID FROM Art"& _ 
                "ikel WHERE (Artikelident = @Artikelident)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelArt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigeneArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EigeneArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikelnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagStammNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagStammNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Warengruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Warengruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bezeichnung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Letzter_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Letzter EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Austausch_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Austausch EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWST", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verkauft", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verkauft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MIN_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MIN Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Max_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Max Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Opt_Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Opt Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Preisinfo", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Preisinfo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestand", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GesZugang", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GesZugang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GesAbgang", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GesAbgang", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lieferzeit", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lieferzeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EinheitText", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinheitText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerpackEinh", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerpackEinh", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztEKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztEKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LetztVKDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LetztVKDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Autor", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Autor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Untertitel", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Untertitel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auflage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auflage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reihe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Reihe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Einband", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Einband", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BandNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BandNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TBA_Kürzel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TBA_Kürzel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErschJahr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErschJahr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LagerFach", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LagerFach", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Höhe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Höhe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@breite", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "breite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Tiefe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Tiefe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Konto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Konto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_Empfohlen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_Empfohlen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EindeutigeZuweisung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EindeutigeZuweisung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lohn", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AE", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BauteilIdent", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BauteilIdent", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BildNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BildNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarGrIndex", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarGrIndex", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ISBN_Text", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN_Text", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EAN_Doppelt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EAN_Doppelt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LastUpdate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LastUpdate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Seiten", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Seiten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SeitenText", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SeitenText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Barsortiment", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Barsortiment", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_EUR", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_EUR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VK_blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VK_blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verleihartikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verleihartikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerleihPreisGruppe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerleihPreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Im_Verleih_Vorhanden", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Im_Verleih_Vorhanden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SkontoFähig", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SkontoFähig", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KatalogArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KatalogArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Groesse", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Groesse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Preisbindung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Preisbindung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabattierbar", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabattierbar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AlterPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AlterPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Warengruppe_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Warengruppe_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_deaktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_deaktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WarengruppeGeliefert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WarengruppeGeliefert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagGeliefert", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagGeliefert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikel_AutoBest", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikel_AutoBest", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestBestand", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestBestand", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag_Org", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag_Org", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KasseAnz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KasseAnz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BratavanRegal", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BratavanRegal", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BundleBlockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BundleBlockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PushArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PushArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagzusammenschlussBezeichnung", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagzusammenschlussBezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MindestBestellMenge", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MindestBestellMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlungsArtikel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlungsArtikel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ListenEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ListenEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@isEbook", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "isEbook", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ebookFormat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ebookFormat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kommissionsware", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kommissionsware", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GLN_Lieferant", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GLN_Lieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlag_Blockieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlag_Blockieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UseRundungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UseRundungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Artikelident", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelident", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikelident", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelident", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LiBraSVVAConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(8) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, V"& _ 
                "erlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch "& _ 
                "EK], Aktiv, Bestellen, MWST, Verkauft, [MIN Bestand], [Max Bestand], "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                "& _ 
                "         [Opt Bestand], VK, Preisinfo, Bestand, GesZugang, GesAbgang, Lieferzeit,"& _ 
                " EinheitText, VerpackEinh, LetztEKDatum, LetztVKDatum, Autor, Untertitel, Verlag,"& _ 
                " Auflage, Reihe, Einband, Bemerkung, BandNr, TBA_Kürzel, ErschJahr, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"            "& _ 
                "             LagerFach, Gewicht, Höhe, breite, Tiefe, Konto, VK_Empfohlen, Eindeutig"& _ 
                "eZuweisung, Lohn, AE, BauteilIdent, BildNr, WarGrIndex, ISBN_Text, EAN_Doppelt, "& _ 
                "LastUpdate, Seiten, SeitenText, Barsortiment, VK_EUR, VK_blockieren, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"               "& _ 
                "          Artikel_blockieren, Verleihartikel, VerleihPreisGruppe, Im_Verleih_Vorhande"& _ 
                "n, SkontoFähig, KatalogArtikelNummer, Groesse, Preisbindung, Rabattierbar, AlterP"& _ 
                "reis, Warengruppe_Blockieren, Matchcode_Blockieren, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " Artikel_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, Artikel_Auto"& _ 
                "Best, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, BundleBlockieren, PushAr"& _ 
                "tikel, VerlagzusammenschlussBezeichnung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " MindestBestellMenge, AnzahlungsArtikel, ListenEK, isEbook, ebookFormat, Kommiss"& _ 
                "ionsware, GLN_Lieferant, Verlag_Blockieren, UseRundungID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            "& _ 
                "Artikel"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AE, Aktiv, AlterPreis, AnzahlungsArtikel, ArtikelArt, Artikel_AutoBest, Ar"& _ 
                "tikel_blockieren, Artikel_deaktiv, Artikelident, Artikelnummer, Auflage, [Austau"& _ 
                "sch EK], AutoBestBestand, Autor, BandNr, Barsortiment, BauteilIdent, Bemerkung, "& _ 
                "Bestand, Bestellen, Bezeichnung, BildNr, BundleBlockieren, EAN_Doppelt, "& _ 
                "EK, EigeneArtikelNummer, Einband, EindeutigeZuweisung, EinheitText, ErschJahr, Ge"& _ 
                "sAbgang, GesZugang, Gewicht, Groesse, Höhe, ISBN, ISBN_Text, Im_Verleih_Vorhanden"& _ 
                ", KasseAnz, KatalogArtikelNummer, Kommissionsware, Konto, LagerFach, LastUpdate, "& _ 
                "LetztEKDatum, LetztVKDatum, [Letzter EK], BratavanRegal, Lieferzeit, ListenEK, Lohn,"& _ 
                " [MIN Bestand], MWST, Matchcode, Matchcode_Blockieren, [Max Bestand], MindestBes"& _ 
                "tellMenge, [Opt Bestand], Preisbindung, Preisinfo, PushArtikel, Rabattierbar, Rei"& _ 
                "he, Seiten, SeitenText, SkontoFähig, TBA_Kürzel, Tiefe, Untertitel, VK, VK_EUR, V"& _ 
                "K_Empfohlen, VK_blockieren, Verkauft, Verlag, VerlagGeliefert, VerlagStammNr, Ver"& _ 
                "lag_Org, VerlagzusammenschlussBezeichnung, VerleihPreisGruppe, Verleihartikel, Ve"& _ 
                "rpackEinh, WarGrIndex, Warengruppe, WarengruppeGeliefert, Warengruppe_Blockieren,"& _ 
                " Zeitmarke, breite, ebookFormat, isEbook FROM Artikel WHERE (Artikelident = @Arti"& _ 
                "kelident)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Artikelident", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Artikelident", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT AE, Aktiv, AlterPreis, AnzahlungsArtikel, ArtikelArt, Artikel_AutoBest, Ar"& _ 
                "tikel_blockieren, Artikel_deaktiv, Artikelident, Artikelnummer, Auflage, [Austau"& _ 
                "sch EK], AutoBestBestand, Autor, BandNr, Barsortiment, BauteilIdent, Bemerkung, "& _ 
                "Bestand, Bestellen, Bezeichnung, BildNr, BundleBlockieren, EAN_Doppelt, "& _ 
                "EK, EigeneArtikelNummer, Einband, EindeutigeZuweisung, EinheitText, ErschJahr, Ge"& _ 
                "sAbgang, GesZugang, Gewicht, Groesse, Höhe, ISBN, ISBN_Text, Im_Verleih_Vorhanden"& _ 
                ", KasseAnz, KatalogArtikelNummer, Kommissionsware, Konto, LagerFach, LastUpdate, "& _ 
                "LetztEKDatum, LetztVKDatum, [Letzter EK], BratavanRegal, Lieferzeit, ListenEK, Lohn,"& _ 
                " [MIN Bestand], MWST, Matchcode, Matchcode_Blockieren, [Max Bestand], MindestBes"& _ 
                "tellMenge, [Opt Bestand], Preisbindung, Preisinfo, PushArtikel, Rabattierbar, Rei"& _ 
                "he, Seiten, SeitenText, SkontoFähig, TBA_Kürzel, Tiefe, Untertitel, VK, VK_EUR, V"& _ 
                "K_Empfohlen, VK_blockieren, Verkauft, Verlag, VerlagGeliefert, VerlagStammNr, Ver"& _ 
                "lag_Org, VerlagzusammenschlussBezeichnung, VerleihPreisGruppe, Verleihartikel, Ve"& _ 
                "rpackEinh, WarGrIndex, Warengruppe, WarengruppeGeliefert, Warengruppe_Blockieren,"& _ 
                " Zeitmarke, breite, ebookFormat, isEbook FROM Artikel WHERE (Bestand > 0)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT AE, Aktiv, AlterPreis, AnzahlungsArtikel, ArtikelArt, Artikel_AutoBest, Ar"& _ 
                "tikel_blockieren, Artikel_deaktiv, Artikelident, Artikelnummer, Auflage, [Austau"& _ 
                "sch EK], AutoBestBestand, Autor, BandNr, Barsortiment, BauteilIdent, Bemerkung, "& _ 
                "Bestand, Bestellen, Bezeichnung, BildNr, BundleBlockieren, EAN_Doppelt, "& _ 
                "EK, EigeneArtikelNummer, Einband, EindeutigeZuweisung, EinheitText, ErschJahr, Ge"& _ 
                "sAbgang, GesZugang, Gewicht, Groesse, Höhe, ISBN, ISBN_Text, Im_Verleih_Vorhanden"& _ 
                ", KasseAnz, KatalogArtikelNummer, Kommissionsware, Konto, LagerFach, LastUpdate, "& _ 
                "LetztEKDatum, LetztVKDatum, [Letzter EK], BratavanRegal, Lieferzeit, ListenEK, Lohn,"& _ 
                " [MIN Bestand], MWST, Matchcode, Matchcode_Blockieren, [Max Bestand], MindestBes"& _ 
                "tellMenge, [Opt Bestand], Preisbindung, Preisinfo, PushArtikel, Rabattierbar, Rei"& _ 
                "he, Seiten, SeitenText, SkontoFähig, TBA_Kürzel, Tiefe, Untertitel, VK, VK_EUR, V"& _ 
                "K_Empfohlen, VK_blockieren, Verkauft, Verlag, VerlagGeliefert, VerlagStammNr, Ver"& _ 
                "lag_Org, VerlagzusammenschlussBezeichnung, VerleihPreisGruppe, Verleihartikel, Ve"& _ 
                "rpackEinh, WarGrIndex, Warengruppe, WarengruppeGeliefert, Warengruppe_Blockieren,"& _ 
                " Zeitmarke, breite, ebookFormat, isEbook FROM Artikel WHERE EXISTS (SELECT Artike"& _ 
                "lident FROM Artikel_LieferantBestellungen_Details WHERE (VorgangNr = @VorgangNr)"& _ 
                " AND (Artikel.Artikelident = Artikelident))"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorgangNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT        AE, Aktiv, AlterPreis, AnzahlungsArtikel, ArtikelArt, Artikel_AutoBes"& _ 
                "t, Artikel_blockieren, Artikel_deaktiv, Artikelident, Artikelnummer, Auflage, [A"& _ 
                "ustausch EK], "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AutoBestBestand, Aut"& _ 
                "or, BandNr, Barsortiment, BauteilIdent, Bemerkung, Bestand, Bestellen, Bezeichnu"& _ 
                "ng, BildNr, BundleBlockieren, EAN_Doppelt, EK, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Eige"& _ 
                "neArtikelNummer, Einband, EindeutigeZuweisung, EinheitText, ErschJahr, GesAbgang"& _ 
                ", GesZugang, Gewicht, Groesse, Höhe, ISBN, ISBN_Text, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      "& _ 
                "   Im_Verleih_Vorhanden, KasseAnz, KatalogArtikelNummer, Kommissionsware, Ko"& _ 
                "nto, LagerFach, LastUpdate, LetztEKDatum, LetztVKDatum, [Letzter EK], BratavanRegal"& _ 
                ", "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Lieferzeit, ListenEK, Lohn, [MIN Bestand]"& _ 
                ", MWST, Matchcode, Matchcode_Blockieren, [Max Bestand], MindestBestellMenge, [Op"& _ 
                "t Bestand], Preisbindung, Preisinfo, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         PushArtikel, Rab"& _ 
                "attierbar, Reihe, Seiten, SeitenText, SkontoFähig, TBA_Kürzel, Tiefe, Untertitel,"& _ 
                " VK, VK_EUR, VK_Empfohlen, VK_blockieren, Verkauft, Verlag, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Verl"& _ 
                "agGeliefert, VerlagStammNr, Verlag_Org, VerlagzusammenschlussBezeichnung, Verleih"& _ 
                "PreisGruppe, Verleihartikel, VerpackEinh, WarGrIndex, Warengruppe, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                        "& _ 
                " WarengruppeGeliefert, Warengruppe_Blockieren, Zeitmarke, breite, ebookFormat, is"& _ 
                "Ebook"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Artikel"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (ISBN = @EAN) OR"& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         EXISTS"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                             (SELECT  "& _ 
                "      EAN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                               FROM            Artikel_EAN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      "& _ 
                "                         WHERE        (Artikelident = Artikel.Artikelident) AN"& _ 
                "D (EAN = @EAN))"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EAN", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "ISBN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT        Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, "& _ 
                "VerlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch "& _ 
                "EK], Aktiv, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Bestellen, MWST, Verkauft, [MIN Bestand]"& _ 
                ", [Max Bestand], [Opt Bestand], VK, Preisinfo, Bestand, GesZugang, GesAbgang, Li"& _ 
                "eferzeit, EinheitText, VerpackEinh, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         LetztEKDatum, Let"& _ 
                "ztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr"& _ 
                ", TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Tie"& _ 
                "fe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, Wa"& _ 
                "rGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "Barsortiment, VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihP"& _ 
                "reisGruppe, Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Preisbindung, Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blo"& _ 
                "ckieren, Artikel_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Artikel_AutoBest, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, Bundle"& _ 
                "Blockieren, PushArtikel, VerlagzusammenschlussBezeichnung, MindestBestellMenge, "& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AnzahlungsArtikel, ListenEK, isEbook, ebo"& _ 
                "okFormat, Kommissionsware"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Artikel"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"where Eigene"& _ 
                "ArtikelNummer=@EigeneArtikelNummer"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EigeneArtikelNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "EigeneArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT        Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, "& _ 
                "VerlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch "& _ 
                "EK], Aktiv, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Bestellen, MWST, Verkauft, [MIN Bestand]"& _ 
                ", [Max Bestand], [Opt Bestand], VK, Preisinfo, Bestand, GesZugang, GesAbgang, Li"& _ 
                "eferzeit, EinheitText, VerpackEinh, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         LetztEKDatum, Let"& _ 
                "ztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr"& _ 
                ", TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Tie"& _ 
                "fe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, Wa"& _ 
                "rGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "Barsortiment, VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihP"& _ 
                "reisGruppe, Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Preisbindung, Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blo"& _ 
                "ckieren, Artikel_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Artikel_AutoBest, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, Bundle"& _ 
                "Blockieren, PushArtikel, VerlagzusammenschlussBezeichnung, MindestBestellMenge, "& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AnzahlungsArtikel, ListenEK, isEbook, ebo"& _ 
                "okFormat, Kommissionsware"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Artikel"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE   "& _ 
                "     EXISTS"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                             (SELECT     "& _ 
                "   Artikelident"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                               FROM            [Artik"& _ 
                "el Einkauf]"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                               WHERE        (Artikelident = Arti"& _ 
                "kel.Artikelident) AND (LieferantNr = @LieferantNr) AND (TitelNr = @TitelNr))"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferantNr", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TitelNr", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT        Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, "& _ 
                "VerlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch "& _ 
                "EK], Aktiv, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Bestellen, MWST, Verkauft, [MIN Bestand]"& _ 
                ", [Max Bestand], [Opt Bestand], VK, Preisinfo, Bestand, GesZugang, GesAbgang, Li"& _ 
                "eferzeit, EinheitText, VerpackEinh, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         LetztEKDatum, Let"& _ 
                "ztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr"& _ 
                ", TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Tie"& _ 
                "fe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, Wa"& _ 
                "rGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "Barsortiment, VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihP"& _ 
                "reisGruppe, Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Preisbindung, Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blo"& _ 
                "ckieren, Artikel_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Artikel_AutoBest, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, Bundle"& _ 
                "Blockieren, PushArtikel, VerlagzusammenschlussBezeichnung, MindestBestellMenge, "& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AnzahlungsArtikel, ListenEK, isEbook, ebo"& _ 
                "okFormat, Kommissionsware"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Artikel"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE Matc"& _ 
                "hcode=@Matchcode"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT        Artikelident, ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, "& _ 
                "VerlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, [Letzter EK], [Austausch "& _ 
                "EK], Aktiv, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Bestellen, MWST, Verkauft, [MIN Bestand]"& _ 
                ", [Max Bestand], [Opt Bestand], VK, Preisinfo, Bestand, GesZugang, GesAbgang, Li"& _ 
                "eferzeit, EinheitText, VerpackEinh, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         LetztEKDatum, Let"& _ 
                "ztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr"& _ 
                ", TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Tie"& _ 
                "fe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, Wa"& _ 
                "rGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "Barsortiment, VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihP"& _ 
                "reisGruppe, Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Preisbindung, Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blo"& _ 
                "ckieren, Artikel_deaktiv, Zeitmarke, WarengruppeGeliefert, VerlagGeliefert, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                     "& _ 
                "    Artikel_AutoBest, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, Bundle"& _ 
                "Blockieren, PushArtikel, VerlagzusammenschlussBezeichnung, MindestBestellMenge, "& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AnzahlungsArtikel, ListenEK, isEbook, ebo"& _ 
                "okFormat, Kommissionsware"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Artikel where Matchcode LIKE @Matchcode "& _ 
                "+ '%'"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Matchcode", Global.System.Data.SqlDbType.VarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Matchcode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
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
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByArtikelident(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal Artikelident As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Artikelident,Integer)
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
        Public Overloads Overridable Function GetDataByArtikelident(ByVal Artikelident As Integer) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Artikelident,Integer)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByBestandGroesser0(ByVal dataTable As tblArtikel.ArtikelDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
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
        Public Overloads Overridable Function GetDataByBestandGroesser0() As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByBestellVorgang(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal VorgangNr As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr,Integer)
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
        Public Overloads Overridable Function GetDataByBestellVorgang(ByVal VorgangNr As Integer) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(VorgangNr,Integer)
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByEAN(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal EAN As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (EAN Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(EAN,String)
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
        Public Overloads Overridable Function GetDataByEAN(ByVal EAN As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (EAN Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(EAN,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByEigeneArtikelNummer(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal EigeneArtikelNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (EigeneArtikelNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(EigeneArtikelNummer,String)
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
        Public Overloads Overridable Function GetDataByEigeneArtikelNummer(ByVal EigeneArtikelNummer As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (EigeneArtikelNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(EigeneArtikelNummer,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByLieferantNr_TitelNr(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal LieferantNr As Integer, ByVal TitelNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(LieferantNr,Integer)
            If (TitelNr Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(TitelNr,String)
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
        Public Overloads Overridable Function GetDataByLieferantNr_TitelNr(ByVal LieferantNr As Integer, ByVal TitelNr As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(LieferantNr,Integer)
            If (TitelNr Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(TitelNr,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByMatchcode(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal Matchcode As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (Matchcode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Matchcode,String)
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
        Public Overloads Overridable Function GetDataByMatchcode(ByVal Matchcode As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (Matchcode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Matchcode,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByMatchcodeLike(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal Matchcode As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
            If (Matchcode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Matchcode,String)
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
        Public Overloads Overridable Function GetDataByMatchcodeLike(ByVal Matchcode As String) As tblArtikel.ArtikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
            If (Matchcode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Matchcode,String)
            End If
            Dim dataTable As tblArtikel.ArtikelDataTable = New tblArtikel.ArtikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblArtikel.ArtikelDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblArtikel) As Integer
            Return Me.Adapter.Update(dataSet, "Artikel")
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
        Public Overloads Overridable Function Delete(ByVal Original_Artikelident As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Artikelident,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Zeitmarke,Byte())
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
        Public Overloads Overridable Function Insert(ByVal ArtikelArt As Global.System.Nullable(Of Byte), ByVal ISBN As String, ByVal EigeneArtikelNummer As String, ByVal Artikelnummer As String, ByVal VerlagStammNr As String, ByVal Warengruppe As String, ByVal Matchcode As String, ByVal Bezeichnung As String, ByVal EK As Global.System.Nullable(Of Double), ByVal Letzter_EK As Global.System.Nullable(Of Double), ByVal Austausch_EK As Global.System.Nullable(Of Double), ByVal Aktiv As Global.System.Nullable(Of Boolean), ByVal Bestellen As Global.System.Nullable(Of Boolean), ByVal MWST As String, ByVal Verkauft As Global.System.Nullable(Of Double), ByVal MIN_Bestand As Global.System.Nullable(Of Double), ByVal Max_Bestand As Global.System.Nullable(Of Double), ByVal Opt_Bestand As Global.System.Nullable(Of Double), ByVal VK As Global.System.Nullable(Of Double), ByVal Preisinfo As String, ByVal Bestand As Global.System.Nullable(Of Double), ByVal GesZugang As Global.System.Nullable(Of Double), ByVal GesAbgang As Global.System.Nullable(Of Double), ByVal Lieferzeit As Global.System.Nullable(Of Short), ByVal EinheitText As String, ByVal VerpackEinh As Global.System.Nullable(Of Double), ByVal LetztEKDatum As Global.System.Nullable(Of Date), ByVal LetztVKDatum As Global.System.Nullable(Of Date), ByVal Autor As String, ByVal Untertitel As String, ByVal Verlag As String, ByVal Auflage As String, ByVal Reihe As String, ByVal Einband As String, ByVal Bemerkung As String, ByVal BandNr As String, ByVal TBA_Kürzel As String, ByVal ErschJahr As String, ByVal LagerFach As String, ByVal Gewicht As Global.System.Nullable(Of Double), ByVal Höhe As Global.System.Nullable(Of Double), ByVal breite As Global.System.Nullable(Of Double), ByVal Tiefe As Global.System.Nullable(Of Double), ByVal Konto As String, ByVal VK_Empfohlen As Global.System.Nullable(Of Double), ByVal EindeutigeZuweisung As Global.System.Nullable(Of Boolean), ByVal Lohn As Global.System.Nullable(Of Boolean), ByVal AE As Global.System.Nullable(Of Double), ByVal BauteilIdent As Global.System.Nullable(Of Integer), ByVal BildNr As String, ByVal WarGrIndex As String, ByVal ISBN_Text As String, ByVal EAN_Doppelt As String, ByVal LastUpdate As Global.System.Nullable(Of Date), ByVal Seiten As Global.System.Nullable(Of Short), ByVal SeitenText As String, ByVal Barsortiment As String, ByVal VK_EUR As Global.System.Nullable(Of Double), ByVal VK_blockieren As Global.System.Nullable(Of Boolean), ByVal Artikel_blockieren As Global.System.Nullable(Of Boolean), ByVal Verleihartikel As Global.System.Nullable(Of Boolean), ByVal VerleihPreisGruppe As Global.System.Nullable(Of Short), ByVal Im_Verleih_Vorhanden As Global.System.Nullable(Of Boolean), ByVal SkontoFähig As Global.System.Nullable(Of Boolean), ByVal KatalogArtikelNummer As String, ByVal Groesse As String, ByVal Preisbindung As Global.System.Nullable(Of Boolean), ByVal Rabattierbar As Global.System.Nullable(Of Boolean), ByVal AlterPreis As Global.System.Nullable(Of Double), ByVal Warengruppe_Blockieren As Boolean, ByVal Matchcode_Blockieren As Boolean, ByVal Artikel_deaktiv As Boolean, ByVal WarengruppeGeliefert As String, ByVal VerlagGeliefert As String, ByVal Artikel_AutoBest As Global.System.Nullable(Of Date), ByVal AutoBestBestand As Boolean, ByVal Verlag_Org As String, ByVal KasseAnz As Boolean, ByVal BratavanRegal As Boolean, ByVal BundleBlockieren As Global.System.Nullable(Of Boolean), ByVal PushArtikel As Global.System.Nullable(Of Boolean), ByVal VerlagzusammenschlussBezeichnung As String, ByVal MindestBestellMenge As Global.System.Nullable(Of Integer), ByVal AnzahlungsArtikel As Global.System.Nullable(Of Boolean), ByVal ListenEK As Global.System.Nullable(Of Double), ByVal isEbook As Boolean, ByVal ebookFormat As String, ByVal Kommissionsware As Global.System.Nullable(Of Boolean), ByVal GLN_Lieferant As String, ByVal Verlag_Blockieren As Boolean, ByVal UseRundungID As Integer) As Integer
            If (ArtikelArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ArtikelArt.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ISBN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ISBN,String)
            End If
            If (EigeneArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(EigeneArtikelNummer,String)
            End If
            If (Artikelnummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Artikelnummer,String)
            End If
            If (VerlagStammNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(VerlagStammNr,String)
            End If
            If (Warengruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Warengruppe,String)
            End If
            If (Matchcode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Matchcode,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Bezeichnung,String)
            End If
            If (EK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(EK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Letzter_EK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Letzter_EK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Austausch_EK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Austausch_EK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Aktiv.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Aktiv.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Bestellen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Bestellen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (MWST Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(MWST,String)
            End If
            If (Verkauft.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Verkauft.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (MIN_Bestand.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(MIN_Bestand.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Max_Bestand.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Max_Bestand.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Opt_Bestand.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Opt_Bestand.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(VK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Preisinfo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Preisinfo,String)
            End If
            If (Bestand.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Bestand.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (GesZugang.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(GesZugang.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (GesAbgang.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(GesAbgang.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Lieferzeit.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Lieferzeit.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (EinheitText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(EinheitText,String)
            End If
            If (VerpackEinh.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(VerpackEinh.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (LetztEKDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(LetztEKDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LetztVKDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(LetztVKDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Autor Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Autor,String)
            End If
            If (Untertitel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Untertitel,String)
            End If
            If (Verlag Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Verlag,String)
            End If
            If (Auflage Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Auflage,String)
            End If
            If (Reihe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Reihe,String)
            End If
            If (Einband Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Einband,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Bemerkung,String)
            End If
            If (BandNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(BandNr,String)
            End If
            If (TBA_Kürzel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(TBA_Kürzel,String)
            End If
            If (ErschJahr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(ErschJahr,String)
            End If
            If (LagerFach Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(LagerFach,String)
            End If
            If (Gewicht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Gewicht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Höhe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Höhe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (breite.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(breite.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Tiefe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Tiefe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Konto,String)
            End If
            If (VK_Empfohlen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(VK_Empfohlen.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (EindeutigeZuweisung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(EindeutigeZuweisung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Lohn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Lohn.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (AE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(AE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (BauteilIdent.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(BauteilIdent.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (BildNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(BildNr,String)
            End If
            If (WarGrIndex Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(WarGrIndex,String)
            End If
            If (ISBN_Text Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(ISBN_Text,String)
            End If
            If (EAN_Doppelt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(EAN_Doppelt,String)
            End If
            If (LastUpdate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(LastUpdate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Seiten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Seiten.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (SeitenText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(SeitenText,String)
            End If
            If (Barsortiment Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(Barsortiment,String)
            End If
            If (VK_EUR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(VK_EUR.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (VK_blockieren.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(VK_blockieren.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Artikel_blockieren.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(Artikel_blockieren.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (Verleihartikel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(Verleihartikel.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (VerleihPreisGruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(VerleihPreisGruppe.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (Im_Verleih_Vorhanden.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(Im_Verleih_Vorhanden.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (SkontoFähig.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(SkontoFähig.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (KatalogArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(KatalogArtikelNummer,String)
            End If
            If (Groesse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Groesse,String)
            End If
            If (Preisbindung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(Preisbindung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Rabattierbar.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(Rabattierbar.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (AlterPreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(AlterPreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(69).Value = CType(Warengruppe_Blockieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(70).Value = CType(Matchcode_Blockieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(Artikel_deaktiv,Boolean)
            If (WarengruppeGeliefert Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(WarengruppeGeliefert,String)
            End If
            If (VerlagGeliefert Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(VerlagGeliefert,String)
            End If
            If (Artikel_AutoBest.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(Artikel_AutoBest.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(75).Value = CType(AutoBestBestand,Boolean)
            If (Verlag_Org Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(Verlag_Org,String)
            End If
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(KasseAnz,Boolean)
            Me.Adapter.InsertCommand.Parameters(78).Value = CType(BratavanRegal,Boolean)
            If (BundleBlockieren.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(BundleBlockieren.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (PushArtikel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(PushArtikel.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (VerlagzusammenschlussBezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(VerlagzusammenschlussBezeichnung,String)
            End If
            If (MindestBestellMenge.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(MindestBestellMenge.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (AnzahlungsArtikel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(AnzahlungsArtikel.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (ListenEK.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(ListenEK.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(85).Value = CType(isEbook,Boolean)
            If (ebookFormat Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(ebookFormat,String)
            End If
            If (Kommissionsware.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(Kommissionsware.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (GLN_Lieferant Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(GLN_Lieferant,String)
            End If
            Me.Adapter.InsertCommand.Parameters(89).Value = CType(Verlag_Blockieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(90).Value = CType(UseRundungID,Integer)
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
        Public Overloads Overridable Function Update(ByVal ArtikelArt As Global.System.Nullable(Of Byte), ByVal ISBN As String, ByVal EigeneArtikelNummer As String, ByVal Artikelnummer As String, ByVal VerlagStammNr As String, ByVal Warengruppe As String, ByVal Matchcode As String, ByVal Bezeichnung As String, ByVal EK As Global.System.Nullable(Of Double), ByVal Letzter_EK As Global.System.Nullable(Of Double), ByVal Austausch_EK As Global.System.Nullable(Of Double), ByVal Aktiv As Global.System.Nullable(Of Boolean), ByVal Bestellen As Global.System.Nullable(Of Boolean), ByVal MWST As String, ByVal Verkauft As Global.System.Nullable(Of Double), ByVal MIN_Bestand As Global.System.Nullable(Of Double), ByVal Max_Bestand As Global.System.Nullable(Of Double), ByVal Opt_Bestand As Global.System.Nullable(Of Double), ByVal VK As Global.System.Nullable(Of Double), ByVal Preisinfo As String, ByVal Bestand As Global.System.Nullable(Of Double), ByVal GesZugang As Global.System.Nullable(Of Double), ByVal GesAbgang As Global.System.Nullable(Of Double), ByVal Lieferzeit As Global.System.Nullable(Of Short), ByVal EinheitText As String, ByVal VerpackEinh As Global.System.Nullable(Of Double), ByVal LetztEKDatum As Global.System.Nullable(Of Date), ByVal LetztVKDatum As Global.System.Nullable(Of Date), ByVal Autor As String, ByVal Untertitel As String, ByVal Verlag As String, ByVal Auflage As String, ByVal Reihe As String, ByVal Einband As String, ByVal Bemerkung As String, ByVal BandNr As String, ByVal TBA_Kürzel As String, ByVal ErschJahr As String, ByVal LagerFach As String, ByVal Gewicht As Global.System.Nullable(Of Double), ByVal Höhe As Global.System.Nullable(Of Double), ByVal breite As Global.System.Nullable(Of Double), ByVal Tiefe As Global.System.Nullable(Of Double), ByVal Konto As String, ByVal VK_Empfohlen As Global.System.Nullable(Of Double), ByVal EindeutigeZuweisung As Global.System.Nullable(Of Boolean), ByVal Lohn As Global.System.Nullable(Of Boolean), ByVal AE As Global.System.Nullable(Of Double), ByVal BauteilIdent As Global.System.Nullable(Of Integer), ByVal BildNr As String, ByVal WarGrIndex As String, ByVal ISBN_Text As String, ByVal EAN_Doppelt As String, ByVal LastUpdate As Global.System.Nullable(Of Date), ByVal Seiten As Global.System.Nullable(Of Short), ByVal SeitenText As String, ByVal Barsortiment As String, ByVal VK_EUR As Global.System.Nullable(Of Double), ByVal VK_blockieren As Global.System.Nullable(Of Boolean), ByVal Artikel_blockieren As Global.System.Nullable(Of Boolean), ByVal Verleihartikel As Global.System.Nullable(Of Boolean), ByVal VerleihPreisGruppe As Global.System.Nullable(Of Short), ByVal Im_Verleih_Vorhanden As Global.System.Nullable(Of Boolean), ByVal SkontoFähig As Global.System.Nullable(Of Boolean), ByVal KatalogArtikelNummer As String, ByVal Groesse As String, ByVal Preisbindung As Global.System.Nullable(Of Boolean), ByVal Rabattierbar As Global.System.Nullable(Of Boolean), ByVal AlterPreis As Global.System.Nullable(Of Double), ByVal Warengruppe_Blockieren As Boolean, ByVal Matchcode_Blockieren As Boolean, ByVal Artikel_deaktiv As Boolean, ByVal WarengruppeGeliefert As String, ByVal VerlagGeliefert As String, ByVal Artikel_AutoBest As Global.System.Nullable(Of Date), ByVal AutoBestBestand As Boolean, ByVal Verlag_Org As String, ByVal KasseAnz As Boolean, ByVal BratavanRegal As Boolean, ByVal BundleBlockieren As Global.System.Nullable(Of Boolean), ByVal PushArtikel As Global.System.Nullable(Of Boolean), ByVal VerlagzusammenschlussBezeichnung As String, ByVal MindestBestellMenge As Global.System.Nullable(Of Integer), ByVal AnzahlungsArtikel As Global.System.Nullable(Of Boolean), ByVal ListenEK As Global.System.Nullable(Of Double), ByVal isEbook As Boolean, ByVal ebookFormat As String, ByVal Kommissionsware As Global.System.Nullable(Of Boolean), ByVal GLN_Lieferant As String, ByVal Verlag_Blockieren As Boolean, ByVal UseRundungID As Integer, ByVal Original_Artikelident As Integer, ByVal Original_Zeitmarke() As Byte, ByVal Artikelident As Integer) As Integer
            If (ArtikelArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ArtikelArt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (ISBN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ISBN,String)
            End If
            If (EigeneArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(EigeneArtikelNummer,String)
            End If
            If (Artikelnummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Artikelnummer,String)
            End If
            If (VerlagStammNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(VerlagStammNr,String)
            End If
            If (Warengruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Warengruppe,String)
            End If
            If (Matchcode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Matchcode,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Bezeichnung,String)
            End If
            If (EK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(EK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Letzter_EK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Letzter_EK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Austausch_EK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Austausch_EK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Aktiv.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Aktiv.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Bestellen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Bestellen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (MWST Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(MWST,String)
            End If
            If (Verkauft.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Verkauft.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (MIN_Bestand.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(MIN_Bestand.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Max_Bestand.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Max_Bestand.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Opt_Bestand.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Opt_Bestand.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (VK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(VK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Preisinfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Preisinfo,String)
            End If
            If (Bestand.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Bestand.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (GesZugang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(GesZugang.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (GesAbgang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(GesAbgang.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Lieferzeit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Lieferzeit.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (EinheitText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(EinheitText,String)
            End If
            If (VerpackEinh.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(VerpackEinh.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (LetztEKDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(LetztEKDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LetztVKDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(LetztVKDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Autor Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Autor,String)
            End If
            If (Untertitel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Untertitel,String)
            End If
            If (Verlag Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Verlag,String)
            End If
            If (Auflage Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Auflage,String)
            End If
            If (Reihe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Reihe,String)
            End If
            If (Einband Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Einband,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Bemerkung,String)
            End If
            If (BandNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(BandNr,String)
            End If
            If (TBA_Kürzel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(TBA_Kürzel,String)
            End If
            If (ErschJahr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(ErschJahr,String)
            End If
            If (LagerFach Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(LagerFach,String)
            End If
            If (Gewicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Gewicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Höhe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Höhe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (breite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(breite.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Tiefe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Tiefe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Konto,String)
            End If
            If (VK_Empfohlen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(VK_Empfohlen.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (EindeutigeZuweisung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(EindeutigeZuweisung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Lohn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Lohn.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (AE.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(AE.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (BauteilIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(BauteilIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (BildNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(BildNr,String)
            End If
            If (WarGrIndex Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(WarGrIndex,String)
            End If
            If (ISBN_Text Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(ISBN_Text,String)
            End If
            If (EAN_Doppelt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(EAN_Doppelt,String)
            End If
            If (LastUpdate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(LastUpdate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Seiten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Seiten.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (SeitenText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(SeitenText,String)
            End If
            If (Barsortiment Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Barsortiment,String)
            End If
            If (VK_EUR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(VK_EUR.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (VK_blockieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(VK_blockieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Artikel_blockieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Artikel_blockieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (Verleihartikel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Verleihartikel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (VerleihPreisGruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(VerleihPreisGruppe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (Im_Verleih_Vorhanden.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Im_Verleih_Vorhanden.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (SkontoFähig.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(SkontoFähig.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (KatalogArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(KatalogArtikelNummer,String)
            End If
            If (Groesse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Groesse,String)
            End If
            If (Preisbindung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Preisbindung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Rabattierbar.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Rabattierbar.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (AlterPreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(AlterPreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Warengruppe_Blockieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Matchcode_Blockieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Artikel_deaktiv,Boolean)
            If (WarengruppeGeliefert Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(WarengruppeGeliefert,String)
            End If
            If (VerlagGeliefert Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(VerlagGeliefert,String)
            End If
            If (Artikel_AutoBest.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Artikel_AutoBest.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(AutoBestBestand,Boolean)
            If (Verlag_Org Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Verlag_Org,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(KasseAnz,Boolean)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(BratavanRegal,Boolean)
            If (BundleBlockieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(BundleBlockieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (PushArtikel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(PushArtikel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (VerlagzusammenschlussBezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(VerlagzusammenschlussBezeichnung,String)
            End If
            If (MindestBestellMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(MindestBestellMenge.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (AnzahlungsArtikel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(AnzahlungsArtikel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (ListenEK.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(ListenEK.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(isEbook,Boolean)
            If (ebookFormat Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(ebookFormat,String)
            End If
            If (Kommissionsware.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Kommissionsware.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (GLN_Lieferant Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(GLN_Lieferant,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Verlag_Blockieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(UseRundungID,Integer)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_Artikelident,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_Zeitmarke,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Artikelident,Integer)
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
        Public Overloads Overridable Function Update(ByVal ArtikelArt As Global.System.Nullable(Of Byte), ByVal ISBN As String, ByVal EigeneArtikelNummer As String, ByVal Artikelnummer As String, ByVal VerlagStammNr As String, ByVal Warengruppe As String, ByVal Matchcode As String, ByVal Bezeichnung As String, ByVal EK As Global.System.Nullable(Of Double), ByVal Letzter_EK As Global.System.Nullable(Of Double), ByVal Austausch_EK As Global.System.Nullable(Of Double), ByVal Aktiv As Global.System.Nullable(Of Boolean), ByVal Bestellen As Global.System.Nullable(Of Boolean), ByVal MWST As String, ByVal Verkauft As Global.System.Nullable(Of Double), ByVal MIN_Bestand As Global.System.Nullable(Of Double), ByVal Max_Bestand As Global.System.Nullable(Of Double), ByVal Opt_Bestand As Global.System.Nullable(Of Double), ByVal VK As Global.System.Nullable(Of Double), ByVal Preisinfo As String, ByVal Bestand As Global.System.Nullable(Of Double), ByVal GesZugang As Global.System.Nullable(Of Double), ByVal GesAbgang As Global.System.Nullable(Of Double), ByVal Lieferzeit As Global.System.Nullable(Of Short), ByVal EinheitText As String, ByVal VerpackEinh As Global.System.Nullable(Of Double), ByVal LetztEKDatum As Global.System.Nullable(Of Date), ByVal LetztVKDatum As Global.System.Nullable(Of Date), ByVal Autor As String, ByVal Untertitel As String, ByVal Verlag As String, ByVal Auflage As String, ByVal Reihe As String, ByVal Einband As String, ByVal Bemerkung As String, ByVal BandNr As String, ByVal TBA_Kürzel As String, ByVal ErschJahr As String, ByVal LagerFach As String, ByVal Gewicht As Global.System.Nullable(Of Double), ByVal Höhe As Global.System.Nullable(Of Double), ByVal breite As Global.System.Nullable(Of Double), ByVal Tiefe As Global.System.Nullable(Of Double), ByVal Konto As String, ByVal VK_Empfohlen As Global.System.Nullable(Of Double), ByVal EindeutigeZuweisung As Global.System.Nullable(Of Boolean), ByVal Lohn As Global.System.Nullable(Of Boolean), ByVal AE As Global.System.Nullable(Of Double), ByVal BauteilIdent As Global.System.Nullable(Of Integer), ByVal BildNr As String, ByVal WarGrIndex As String, ByVal ISBN_Text As String, ByVal EAN_Doppelt As String, ByVal LastUpdate As Global.System.Nullable(Of Date), ByVal Seiten As Global.System.Nullable(Of Short), ByVal SeitenText As String, ByVal Barsortiment As String, ByVal VK_EUR As Global.System.Nullable(Of Double), ByVal VK_blockieren As Global.System.Nullable(Of Boolean), ByVal Artikel_blockieren As Global.System.Nullable(Of Boolean), ByVal Verleihartikel As Global.System.Nullable(Of Boolean), ByVal VerleihPreisGruppe As Global.System.Nullable(Of Short), ByVal Im_Verleih_Vorhanden As Global.System.Nullable(Of Boolean), ByVal SkontoFähig As Global.System.Nullable(Of Boolean), ByVal KatalogArtikelNummer As String, ByVal Groesse As String, ByVal Preisbindung As Global.System.Nullable(Of Boolean), ByVal Rabattierbar As Global.System.Nullable(Of Boolean), ByVal AlterPreis As Global.System.Nullable(Of Double), ByVal Warengruppe_Blockieren As Boolean, ByVal Matchcode_Blockieren As Boolean, ByVal Artikel_deaktiv As Boolean, ByVal WarengruppeGeliefert As String, ByVal VerlagGeliefert As String, ByVal Artikel_AutoBest As Global.System.Nullable(Of Date), ByVal AutoBestBestand As Boolean, ByVal Verlag_Org As String, ByVal KasseAnz As Boolean, ByVal BratavanRegal As Boolean, ByVal BundleBlockieren As Global.System.Nullable(Of Boolean), ByVal PushArtikel As Global.System.Nullable(Of Boolean), ByVal VerlagzusammenschlussBezeichnung As String, ByVal MindestBestellMenge As Global.System.Nullable(Of Integer), ByVal AnzahlungsArtikel As Global.System.Nullable(Of Boolean), ByVal ListenEK As Global.System.Nullable(Of Double), ByVal isEbook As Boolean, ByVal ebookFormat As String, ByVal Kommissionsware As Global.System.Nullable(Of Boolean), ByVal GLN_Lieferant As String, ByVal Verlag_Blockieren As Boolean, ByVal UseRundungID As Integer, ByVal Original_Artikelident As Integer, ByVal Original_Zeitmarke() As Byte) As Integer
            Return Me.Update(ArtikelArt, ISBN, EigeneArtikelNummer, Artikelnummer, VerlagStammNr, Warengruppe, Matchcode, Bezeichnung, EK, Letzter_EK, Austausch_EK, Aktiv, Bestellen, MWST, Verkauft, MIN_Bestand, Max_Bestand, Opt_Bestand, VK, Preisinfo, Bestand, GesZugang, GesAbgang, Lieferzeit, EinheitText, VerpackEinh, LetztEKDatum, LetztVKDatum, Autor, Untertitel, Verlag, Auflage, Reihe, Einband, Bemerkung, BandNr, TBA_Kürzel, ErschJahr, LagerFach, Gewicht, Höhe, breite, Tiefe, Konto, VK_Empfohlen, EindeutigeZuweisung, Lohn, AE, BauteilIdent, BildNr, WarGrIndex, ISBN_Text, EAN_Doppelt, LastUpdate, Seiten, SeitenText, Barsortiment, VK_EUR, VK_blockieren, Artikel_blockieren, Verleihartikel, VerleihPreisGruppe, Im_Verleih_Vorhanden, SkontoFähig, KatalogArtikelNummer, Groesse, Preisbindung, Rabattierbar, AlterPreis, Warengruppe_Blockieren, Matchcode_Blockieren, Artikel_deaktiv, WarengruppeGeliefert, VerlagGeliefert, Artikel_AutoBest, AutoBestBestand, Verlag_Org, KasseAnz, BratavanRegal, BundleBlockieren, PushArtikel, VerlagzusammenschlussBezeichnung, MindestBestellMenge, AnzahlungsArtikel, ListenEK, isEbook, ebookFormat, Kommissionsware, GLN_Lieferant, Verlag_Blockieren, UseRundungID, Original_Artikelident, Original_Zeitmarke, Original_Artikelident)
        End Function
        
        Public Overloads Sub Fill(ByVal dataTable As tblArtikel.ArtikelDataTable, ByVal Artikelident As Integer)
            Me.CommandCollection(0).CommandText = "SELECT * FROM Artikel WHERE Artikelident=" & CStr(Artikelident)
            Me.Fill(dataTable)
        End Sub
        
        Public Sub FillTop1(ByVal dataTable As tblArtikel.ArtikelDataTable)
            Me.CommandCollection(0).CommandText = "SELECT TOP 1 * FROM Artikel"
            Me.Fill(dataTable)
        End Sub
    End Class
    
End Namespace
