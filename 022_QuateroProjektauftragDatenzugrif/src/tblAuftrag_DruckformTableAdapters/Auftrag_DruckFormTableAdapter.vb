' Moves rows of the Auftrag_DruckForm table between SQL Server and a DataSet table of the same
' name, using a single SqlDataAdapter held in Me._adapter. InitAdapter first registers a table
' mapping, so that the first result set of a fill and the rows read back after a write land in
' that DataSet table column by column. It then builds the DELETE, INSERT and UPDATE commands that
' DataAdapter.Update runs for deleted, added and modified DataRows. DELETE and UPDATE use
' optimistic concurrency: a database row is only touched if its ID and every compared column still
' hold the DataRow's Original values. INSERT and UPDATE each end with a SELECT that returns the
' stored row, so the server-assigned ID and any stored values flow back into the DataRow. The
' mapping, the three SQL texts and the parameter lists name the same columns and must be kept in
' step whenever a column is added, removed, renamed or retyped.
Namespace tblAuftrag_DruckformTableAdapters
Partial Public Class Auftrag_DruckFormTableAdapter
    Inherits Global.System.ComponentModel.Component

    ''' <summary>
    ''' Builds the adapter, its table mapping and its three write commands in one pass. The
    ''' DebuggerNonUserCode attribute makes the debugger step over this method by default, so
    ''' breakpoints inside it only stop when Just My Code is switched off. The order of the steps
    ''' matters: the adapter must exist before a mapping or command can be attached to it, and each
    ''' command object is created before its Connection, text and parameters are set. Calling the
    ''' method again discards the previous adapter with all its settings, because the field is
    ''' overwritten rather than reconfigured.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")> _
    Private Sub InitAdapter()
        ' A new SqlDataAdapter replaces whatever the field held before. Every later statement in
        ' this method configures this instance through Me._adapter, so TableMappings and commands
        ' set on an earlier adapter do not carry over to it.
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
        ' The mapping is filled completely and only then added to the adapter, after the column
        ' list. A DataTableMapping holds a source table name, a DataSet table name and a
        ' collection of column-name pairs. DataAdapter consults it both when filling and when it
        ' copies a row returned by the INSERT or UPDATE batch back into the DataRow.
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        ' "Table" is the name a DataAdapter gives the first result set of a fill. Setting
        ' SourceTable to it redirects that result set into the Auftrag_DruckForm DataSet table. A
        ' second result set in the same fill would be named "Table1" and would not be covered by
        ' this mapping.
        tableMapping.SourceTable = "Table"
        ' Update(DataSet) also relies on this pair. By default it works on the source table
        ' "Table", and through this mapping it finds the DataTable named Auftrag_DruckForm whose
        ' changed rows it writes. If the DataSet table name and this string drift apart, Fill and
        ' Update no longer reach the same table.
        tableMapping.DataSetTable = "Auftrag_DruckForm"
        ' Each Add pairs a result-set column name with a DataColumn name. All pairs here are
        ' identical, so the mapping renames nothing, but it does fix the set of columns the
        ' adapter knows by name. ID is never sent in the INSERT column list. Its mapping is what
        ' carries the identity value returned by the trailing SELECT into the new DataRow.
        tableMapping.ColumnMappings.Add("ID", "ID")
        ' KalkulationArt is written and compared as VarChar, so its DataColumn holds strings. The
        ' name appears here, in all three SQL texts and in six parameters: IsNull and Original in
        ' DELETE, one Current value in INSERT, and Current, IsNull and Original in UPDATE.
        ' Renaming the column means touching every one of these places.
        tableMapping.ColumnMappings.Add("KalkulationArt", "KalkulationArt")
        ' Kalkulation travels as SqlDbType.Float, which carries a .NET Double. In the concurrency
        ' check the Original value is compared with plain equality, so the check matches only when
        ' the value sent equals the stored value exactly, as it was last loaded or accepted into
        ' the row.
        tableMapping.ColumnMappings.Add("Kalkulation", "Kalkulation")
        ' Kalkulation_DataNorm_Art is the second VarChar column with an IsNull flag. Like
        ' KalkulationArt, an Original value of DBNull is matched through the IS NULL branch rather
        ' than through the equality test.
        tableMapping.ColumnMappings.Add("Kalkulation_DataNorm_Art", "Kalkulation_DataNorm_Art")
        tableMapping.ColumnMappings.Add("Kalkulation_DataNorm_Netto", "Kalkulation_DataNorm_Netto")
        ' LeerzeilenAnzahl is sent as SmallInt, so its values must fit in Int16, from -32768 to
        ' 32767. A larger number stored in the DataRow fails when the parameter value is converted
        ' during Update, not when the value is assigned.
        tableMapping.ColumnMappings.Add("LeerzeilenAnzahl", "LeerzeilenAnzahl")
        ' MaterialLohnGetrennt is sent as TinyInt, so only values 0 to 255 fit. Writing, say, 256
        ' into the DataRow is only rejected once Update converts the parameter.
        tableMapping.ColumnMappings.Add("MaterialLohnGetrennt", "MaterialLohnGetrennt")
        ' TextDruckenLang is the first of many Bit columns. A Boolean True or False in the DataRow
        ' is sent as 1 or 0, and DBNull is sent as NULL, because the column also carries an IsNull
        ' flag in the concurrency check.
        tableMapping.ColumnMappings.Add("TextDruckenLang", "TextDruckenLang")
        tableMapping.ColumnMappings.Add("KundAdrDrucken", "KundAdrDrucken")
        tableMapping.ColumnMappings.Add("ArtikelNrDrucken", "ArtikelNrDrucken")
        tableMapping.ColumnMappings.Add("MengenEinheitDrucken", "MengenEinheitDrucken")
        tableMapping.ColumnMappings.Add("BeschreibungsArtikelDruck", "BeschreibungsArtikelDruck")
        tableMapping.ColumnMappings.Add("PauschalPreisKZ9", "PauschalPreisKZ9")
        tableMapping.ColumnMappings.Add("NeuPositionieren", "NeuPositionieren")
        ' The umlauts are part of the column names. They appear identically here, in the bracketed
        ' column references of the SQL texts, in parameter names such as @ProzZuschlägeDruck and
        ' in each parameter's SourceColumn, and all of these must stay spelled the same for the
        ' binding to work.
        tableMapping.ColumnMappings.Add("ProzZuschlägeDruck", "ProzZuschlägeDruck")
        tableMapping.ColumnMappings.Add("ProzAbschlägeDruck", "ProzAbschlägeDruck")
        tableMapping.ColumnMappings.Add("ÜberträgeDruck", "ÜberträgeDruck")
        tableMapping.ColumnMappings.Add("EndSummeDrucken", "EndSummeDrucken")
        tableMapping.ColumnMappings.Add("MitZuschlägen", "MitZuschlägen")
        tableMapping.ColumnMappings.Add("MitAbschlägen", "MitAbschlägen")
        ' MontageDMProMin is one of several Float columns, together with GemeinkostenVorgabe,
        ' LohngebundeneKostenVorgabe, MatBedarfMulti, SB_Vertrag, SB_Gewährleistung,
        ' AuslösungProStdVorgabe and the two LPreisKalk columns. All of them are nullable in the
        ' concurrency check and are compared by exact equality when not null.
        tableMapping.ColumnMappings.Add("MontageDMProMin", "MontageDMProMin")
        tableMapping.ColumnMappings.Add("GemeinkostenVorgabe", "GemeinkostenVorgabe")
        tableMapping.ColumnMappings.Add("LohngebundeneKostenVorgabe", "LohngebundeneKostenVorgabe")
        tableMapping.ColumnMappings.Add("AbrechnungMitTitel", "AbrechnungMitTitel")
        ' ÜbertrageProTitelZwischenSumme and ÜberträgeProTitel are spelled differently in their
        ' stems, with an a in one and an ä in the other. Each must be used exactly as written here
        ' wherever the column is referenced.
        tableMapping.ColumnMappings.Add("ÜbertrageProTitelZwischenSumme", "ÜbertrageProTitelZwischenSumme")
        tableMapping.ColumnMappings.Add("TitelZusammenVonBisSeite", "TitelZusammenVonBisSeite")
        ' BlattNrInit is the only Int column besides ID and IDBankverbindung. Its values must fit
        ' in Int32 when sent.
        tableMapping.ColumnMappings.Add("BlattNrInit", "BlattNrInit")
        ' OZMASKE is compared in DELETE and UPDATE by plain equality, with no IsNull flag. It is
        ' the only VarChar column handled that way, whereas KalkulationArt and
        ' Kalkulation_DataNorm_Art both get the null-aware pair.
        tableMapping.ColumnMappings.Add("OZMASKE", "OZMASKE")
        ' MwSt is sent as TinyInt, range 0 to 255, and is nullable in the concurrency check.
        tableMapping.ColumnMappings.Add("MwSt", "MwSt")
        tableMapping.ColumnMappings.Add("MatBedarfMulti", "MatBedarfMulti")
        ' Druckwährung and Hauswährung both travel as SmallInt and both take part in the
        ' null-aware comparison. Their values must fit in Int16 to be written.
        tableMapping.ColumnMappings.Add("Druckwährung", "Druckwährung")
        tableMapping.ColumnMappings.Add("Hauswährung", "Hauswährung")
        tableMapping.ColumnMappings.Add("AB_Netto", "AB_Netto")
        tableMapping.ColumnMappings.Add("OhneAB_Vorgänger", "OhneAB_Vorgänger")
        tableMapping.ColumnMappings.Add("ÜberträgeProTitel", "ÜberträgeProTitel")
        tableMapping.ColumnMappings.Add("OhneEPGP", "OhneEPGP")
        tableMapping.ColumnMappings.Add("TextDruckenKurz", "TextDruckenKurz")
        tableMapping.ColumnMappings.Add("ME_inNeueZeile", "ME_inNeueZeile")
        ' MengeInPaketen begins a run of columns that the DELETE and UPDATE texts compare without
        ' an IsNull flag. For these columns the WHERE clause contains only [Column] =
        ' @Original_Column.
        tableMapping.ColumnMappings.Add("MengeInPaketen", "MengeInPaketen")
        tableMapping.ColumnMappings.Add("SB_Vertrag", "SB_Vertrag")
        tableMapping.ColumnMappings.Add("SB_Gewährleistung", "SB_Gewährleistung")
        tableMapping.ColumnMappings.Add("SBAutomatischAbziehen", "SBAutomatischAbziehen")
        tableMapping.ColumnMappings.Add("BestArtikelNrAusgabe", "BestArtikelNrAusgabe")
        tableMapping.ColumnMappings.Add("LieferscheinMitPreis", "LieferscheinMitPreis")
        tableMapping.ColumnMappings.Add("Par35aTextDrucken", "Par35aTextDrucken")
        tableMapping.ColumnMappings.Add("UnterpositionenDrucken", "UnterpositionenDrucken")
        ' DrucktexteLKZ is the only NVarChar column. It is sent as Unicode text, while
        ' KalkulationArt, Kalkulation_DataNorm_Art and OZMASKE are sent as VarChar in the
        ' connection's code page.
        tableMapping.ColumnMappings.Add("DrucktexteLKZ", "DrucktexteLKZ")
        tableMapping.ColumnMappings.Add("AuslösungProStdVorgabe", "AuslösungProStdVorgabe")
        tableMapping.ColumnMappings.Add("LPreisKalkAufschlag", "LPreisKalkAufschlag")
        tableMapping.ColumnMappings.Add("LPreisKalkNettoAufschlag", "LPreisKalkNettoAufschlag")
        tableMapping.ColumnMappings.Add("LeerzeilenInPaketen", "LeerzeilenInPaketen")
        tableMapping.ColumnMappings.Add("HierarchieSummenSplitten", "HierarchieSummenSplitten")
        tableMapping.ColumnMappings.Add("BilderDrucken", "BilderDrucken")
        tableMapping.ColumnMappings.Add("DebitorenAbgleich", "DebitorenAbgleich")
        ' AuftBest_AD through MatBedarf_ED, together with EinleitendeGAEBTexte, are all Bit
        ' columns compared by plain equality only. None of them has an IsNull parameter in DELETE
        ' or UPDATE.
        tableMapping.ColumnMappings.Add("AuftBest_AD", "AuftBest_AD")
        tableMapping.ColumnMappings.Add("AuftBest_ED", "AuftBest_ED")
        tableMapping.ColumnMappings.Add("SchlussRech_AD", "SchlussRech_AD")
        tableMapping.ColumnMappings.Add("SchlussRech_ED", "SchlussRech_ED")
        tableMapping.ColumnMappings.Add("ABRech_AD", "ABRech_AD")
        tableMapping.ColumnMappings.Add("ABRech_ED", "ABRech_ED")
        tableMapping.ColumnMappings.Add("EinleitendeGAEBTexte", "EinleitendeGAEBTexte")
        tableMapping.ColumnMappings.Add("MatBedarf_AD", "MatBedarf_AD")
        tableMapping.ColumnMappings.Add("MatBedarf_ED", "MatBedarf_ED")
        ' The order of the mappings does not have to follow the SQL text. RohstoffeKalkulieren
        ' sits after MatBedarf_ED here but after SchlussRechVorABAbzugBuchen in the INSERT column
        ' list, because mapping, SQL columns and parameters are all matched by name rather than by
        ' position.
        tableMapping.ColumnMappings.Add("RohstoffeKalkulieren", "RohstoffeKalkulieren")
        tableMapping.ColumnMappings.Add("OhneEPGP_A_EP", "OhneEPGP_A_EP")
        tableMapping.ColumnMappings.Add("OhneEPGP_E_EP", "OhneEPGP_E_EP")
        tableMapping.ColumnMappings.Add("ErweiterteABRechnungsausgabe", "ErweiterteABRechnungsausgabe")
        tableMapping.ColumnMappings.Add("SchlussRechVorABAbzugBuchen", "SchlussRechVorABAbzugBuchen")
        ' IDBankverbindung is an Int column that may be NULL. The DELETE and UPDATE texts give it
        ' an IsNull flag, so a row with no value in it still matches the concurrency check.
        tableMapping.ColumnMappings.Add("IDBankverbindung", "IDBankverbindung")
        ' Par35aTextDruckenLohnGesamt is the last of the 70 column mappings. Its Bit value is
        ' compared by plain equality in DELETE and UPDATE.
        tableMapping.ColumnMappings.Add("Par35aTextDruckenLohnGesamt", "Par35aTextDruckenLohnGesamt")
        ' Until this Add runs, the adapter has no mapping at all, and Fill would create or fill a
        ' DataSet table named "Table" instead. The mapping object is added whole, with all its
        ' column pairs.
        Me._adapter.TableMappings.Add(tableMapping)
        ' DeleteCommand is what Update runs for every DataRow in the Deleted state. With the
        ' adapter's default UpdateBatchSize of 1, it runs once per row, each time with parameters
        ' taken from that row's Original values.
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        ' The command shares the adapter's connection. During Update the adapter opens the
        ' connection if it is closed and closes it again afterwards, so callers do not have to
        ' open it themselves.
        Me._adapter.DeleteCommand.Connection = Me.Connection
        ' The WHERE clause implements optimistic concurrency: the row is deleted only if ID and
        ' every listed column still equal the DataRow's Original values. A nullable column uses
        ' the pair (@IsNull_X = 1 AND X IS NULL) OR (X = @Original_X), because X = NULL is never
        ' true in SQL. If another user changed any compared column in the meantime, zero rows are
        ' affected, and Update raises DBConcurrencyException for that row.
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Auftrag_DruckForm] WHERE (([ID] = @Original_ID) AND ((@IsNull_Kalkul" & _
            "ationArt = 1 AND [KalkulationArt] IS NULL) OR ([KalkulationArt] = @Original_Kalk" & _
            "ulationArt)) AND ((@IsNull_Kalkulation = 1 AND [Kalkulation] IS NULL) OR ([Kalku" & _
            "lation] = @Original_Kalkulation)) AND ((@IsNull_Kalkulation_DataNorm_Art = 1 AND" & _
            " [Kalkulation_DataNorm_Art] IS NULL) OR ([Kalkulation_DataNorm_Art] = @Original_" & _
            "Kalkulation_DataNorm_Art)) AND ((@IsNull_Kalkulation_DataNorm_Netto = 1 AND [Kal" & _
            "kulation_DataNorm_Netto] IS NULL) OR ([Kalkulation_DataNorm_Netto] = @Original_K" & _
            "alkulation_DataNorm_Netto)) AND ((@IsNull_LeerzeilenAnzahl = 1 AND [LeerzeilenAn" & _
            "zahl] IS NULL) OR ([LeerzeilenAnzahl] = @Original_LeerzeilenAnzahl)) AND ((@IsNu" & _
            "ll_MaterialLohnGetrennt = 1 AND [MaterialLohnGetrennt] IS NULL) OR ([MaterialLoh" & _
            "nGetrennt] = @Original_MaterialLohnGetrennt)) AND ((@IsNull_TextDruckenLang = 1 " & _
            "AND [TextDruckenLang] IS NULL) OR ([TextDruckenLang] = @Original_TextDruckenLang" & _
            ")) AND ((@IsNull_KundAdrDrucken = 1 AND [KundAdrDrucken] IS NULL) OR ([KundAdrDr" & _
            "ucken] = @Original_KundAdrDrucken)) AND ((@IsNull_ArtikelNrDrucken = 1 AND [Arti" & _
            "kelNrDrucken] IS NULL) OR ([ArtikelNrDrucken] = @Original_ArtikelNrDrucken)) AND" & _
            " ((@IsNull_MengenEinheitDrucken = 1 AND [MengenEinheitDrucken] IS NULL) OR ([Men" & _
            "genEinheitDrucken] = @Original_MengenEinheitDrucken)) AND ((@IsNull_Beschreibung" & _
            "sArtikelDruck = 1 AND [BeschreibungsArtikelDruck] IS NULL) OR ([BeschreibungsArt" & _
            "ikelDruck] = @Original_BeschreibungsArtikelDruck)) AND ((@IsNull_PauschalPreisKZ" & _
            "9 = 1 AND [PauschalPreisKZ9] IS NULL) OR ([PauschalPreisKZ9] = @Original_Pauscha" & _
            "lPreisKZ9)) AND ((@IsNull_NeuPositionieren = 1 AND [NeuPositionieren] IS NULL) OR" & _
            " ([NeuPositionieren] = @Original_NeuPositionieren)) AND ((@IsNull_ProzZuschlägeD" & _
            "ruck = 1 AND [ProzZuschlägeDruck] IS NULL) OR ([ProzZuschlägeDruck] = @Original_" & _
            "ProzZuschlägeDruck)) AND ((@IsNull_ProzAbschlägeDruck = 1 AND [ProzAbschlägeDruck" & _
            "] IS NULL) OR ([ProzAbschlägeDruck] = @Original_ProzAbschlägeDruck)) AND ((@IsNu" & _
            "ll_ÜberträgeDruck = 1 AND [ÜberträgeDruck] IS NULL) OR ([ÜberträgeDruck] = @Orig" & _
            "inal_ÜberträgeDruck)) AND ((@IsNull_EndSummeDrucken = 1 AND [EndSummeDrucken] IS " & _
            "NULL) OR ([EndSummeDrucken] = @Original_EndSummeDrucken)) AND ((@IsNull_MitZuschl" & _
            "ägen = 1 AND [MitZuschlägen] IS NULL) OR ([MitZuschlägen] = @Original_MitZuschläg" & _
            "en)) AND ((@IsNull_MitAbschlägen = 1 AND [MitAbschlägen] IS NULL) OR ([MitAbschlä" & _
            "gen] = @Original_MitAbschlägen)) AND ((@IsNull_MontageDMProMin = 1 AND [MontageDM" & _
            "ProMin] IS NULL) OR ([MontageDMProMin] = @Original_MontageDMProMin)) AND ((@IsNul" & _
            "l_GemeinkostenVorgabe = 1 AND [GemeinkostenVorgabe] IS NULL) OR ([GemeinkostenVor" & _
            "gabe] = @Original_GemeinkostenVorgabe)) AND ((@IsNull_LohngebundeneKostenVorgabe " & _
            "= 1 AND [LohngebundeneKostenVorgabe] IS NULL) OR ([LohngebundeneKostenVorgabe] = " & _
            "@Original_LohngebundeneKostenVorgabe)) AND ((@IsNull_AbrechnungMitTitel = 1 AND [" & _
            "AbrechnungMitTitel] IS NULL) OR ([AbrechnungMitTitel] = @Original_AbrechnungMitTi" & _
            "tel)) AND ((@IsNull_ÜbertrageProTitelZwischenSumme = 1 AND [ÜbertrageProTitelZwis" & _
            "chenSumme] IS NULL) OR ([ÜbertrageProTitelZwischenSumme] = @Original_ÜbertrageP" & _
            "roTitelZwischenSumme)) AND ((@IsNull_TitelZusammenVonBisSeite = 1 AND [TitelZusam" & _
            "menVonBisSeite] IS NULL) OR ([TitelZusammenVonBisSeite] = @Original_TitelZusammen" & _
            "VonBisSeite)) AND ((@IsNull_BlattNrInit = 1 AND [BlattNrInit] IS NULL) OR ([Blatt" & _
            "NrInit] = @Original_BlattNrInit)) AND ([OZMASKE] = @Original_OZMASKE) AND ((@IsNu" & _
            "ll_MwSt = 1 AND [MwSt] IS NULL) OR ([MwSt] = @Original_MwSt)) AND ((@IsNull_MatBe" & _
            "darfMulti = 1 AND [MatBedarfMulti] IS NULL) OR ([MatBedarfMulti] = @Original_MatB" & _
            "edarfMulti)) AND ((@IsNull_Druckwährung = 1 AND [Druckwährung] IS NULL) OR ([Dru" & _
            "ckwährung] = @Original_Druckwährung)) AND ((@IsNull_Hauswährung = 1 AND [Hauswäh" & _
            "rung] IS NULL) OR ([Hauswährung] = @Original_Hauswährung)) AND ((@IsNull_AB_Nett" & _
            "o = 1 AND [AB_Netto] IS NULL) OR ([AB_Netto] = @Original_AB_Netto)) AND ((@IsNull" & _
            "_OhneAB_Vorgänger = 1 AND [OhneAB_Vorgänger] IS NULL) OR ([OhneAB_Vorgänger] = @O" & _
            "riginal_OhneAB_Vorgänger)) AND ((@IsNull_ÜberträgeProTitel = 1 AND [ÜberträgeProT" & _
            "itel] IS NULL) OR ([ÜberträgeProTitel] = @Original_ÜberträgeProTitel)) AND ((@IsN" & _
            "ull_OhneEPGP = 1 AND [OhneEPGP] IS NULL) OR ([OhneEPGP] = @Original_OhneEPGP)) AN" & _
            "D ((@IsNull_TextDruckenKurz = 1 AND [TextDruckenKurz] IS NULL) OR ([TextDruckenKu" & _
            "rz] = @Original_TextDruckenKurz)) AND ((@IsNull_ME_inNeueZeile = 1 AND [ME_inNeue" & _
            "Zeile] IS NULL) OR ([ME_inNeueZeile] = @Original_ME_inNeueZeile)) AND ([MengeInPa" & _
            "keten] = @Original_MengeInPaketen) AND ((@IsNull_SB_Vertrag = 1 AND [SB_Vertrag] " & _
            "IS NULL) OR ([SB_Vertrag] = @Original_SB_Vertrag)) AND ((@IsNull_SB_Gewährleistun" & _
            "g = 1 AND [SB_Gewährleistung] IS NULL) OR ([SB_Gewährleistung] = @Original_SB_Gew" & _
            "ährleistung)) AND ([SBAutomatischAbziehen] = @Original_SBAutomatischAbziehen) AND" & _
            " ((@IsNull_BestArtikelNrAusgabe = 1 AND [BestArtikelNrAusgabe] IS NULL) OR ([Best" & _
            "ArtikelNrAusgabe] = @Original_BestArtikelNrAusgabe)) AND ([LieferscheinMitPreis] " & _
            "= @Original_LieferscheinMitPreis) AND ([Par35aTextDrucken] = @Original_Par35aText" & _
            "Drucken) AND ([UnterpositionenDrucken] = @Original_UnterpositionenDrucken) AND " & _
            "((@IsNull_DrucktexteLKZ = 1 AND [DrucktexteLKZ] IS NULL) OR ([DrucktexteLKZ] = @" & _
            "Original_DrucktexteLKZ)) AND ((@IsNull_AuslösungProStdVorgabe = 1 AND [Auslösung" & _
            "ProStdVorgabe] IS NULL) OR ([AuslösungProStdVorgabe] = @Original_AuslösungProStd" & _
            "Vorgabe)) AND ((@IsNull_LPreisKalkAufschlag = 1 AND [LPreisKalkAufschlag] IS NULL" & _
            ") OR ([LPreisKalkAufschlag] = @Original_LPreisKalkAufschlag)) AND ((@IsNull_LPrei" & _
            "sKalkNettoAufschlag = 1 AND [LPreisKalkNettoAufschlag] IS NULL) OR ([LPreisKalkNe" & _
            "ttoAufschlag] = @Original_LPreisKalkNettoAufschlag)) AND ([LeerzeilenInPaketen] =" & _
            " @Original_LeerzeilenInPaketen) AND ([HierarchieSummenSplitten] = @Original_Hiera" & _
            "rchieSummenSplitten) AND ([BilderDrucken] = @Original_BilderDrucken) AND ((@IsNul" & _
            "l_DebitorenAbgleich = 1 AND [DebitorenAbgleich] IS NULL) OR ([DebitorenAbgleich] " & _
            "= @Original_DebitorenAbgleich)) AND ([AuftBest_AD] = @Original_AuftBest_AD) AND (" & _
            "[AuftBest_ED] = @Original_AuftBest_ED) AND ([SchlussRech_AD] = @Original_S" & _
            "chlussRech_AD) AND ([SchlussRech_ED] = @Original_SchlussRech_ED) AND ([ABRech_AD" & _
            "] = @Original_ABRech_AD) AND ([ABRech_ED] = @Original_ABRech_ED) AND ([Einleit" & _
            "endeGAEBTexte] = @Original_EinleitendeGAEBTexte) AND ([MatBedarf_AD] = @Original_Ma" & _
            "tBedarf_AD) AND ([MatBedarf_ED] = @Original_MatBedarf_ED) AND ([OhneEPGP_A_EP] =" & _
            " @Original_OhneEPGP_A_EP) AND ([OhneEPGP_E_EP] = @Original_OhneEPGP_E_EP) AND ([E" & _
            "rweiterteABRechnungsausgabe] = @Original_ErweiterteABRechnungsausgabe) AND ([Schl" & _
            "ussRechVorABAbzugBuchen] = @Original_SchlussRechVorABAbzugBuchen) AND ([RohstoffeK" & _
            "alkulieren] = @Original_RohstoffeKalkulieren) AND ((@IsNull_IDBankverbindung = 1 " & _
            "AND [IDBankverbindung] IS NULL) OR ([IDBankverbindung] = @Original_IDBankverbindu" & _
            "ng)) AND ([Par35aTextDruckenLohnGesamt] = @Original_Par35aTextDruckenLohnGesamt))" & _
            ""
        ' CommandType.Text means the string above is sent as a parameterized batch. SqlClient
        ' binds parameters by name, so the order of the Parameters.Add calls below does not have
        ' to follow the order of the placeholders in the text. Every placeholder must still have a
        ' parameter of the same name.
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        ' @Original_ID reads the key from the Original version of the row. For a deleted row only
        ' that version exists, so every DELETE parameter uses DataRowVersion.Original. The
        ' arguments after the name are type, size 0 (inferred from the value), direction,
        ' precision, scale, source column, row version, null-mapping flag, value and three empty
        ' XML-schema strings.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The True in the null-mapping position is SourceColumnNullMapping. With it set, the
        ' adapter does not send the column's value; it sends 1 when the Original value of
        ' KalkulationArt is DBNull and 0 otherwise. That is why the parameter is typed Int and why
        ' the SQL tests @IsNull_KalkulationArt = 1.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KalkulationArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' This parameter carries the actual Original value for the equality branch. Worked
        ' example: Original 'X' gives @IsNull_KalkulationArt = 0 and @Original_KalkulationArt =
        ' 'X', so only [KalkulationArt] = 'X' can match. An Original DBNull gives 1 and NULL, so
        ' only the IS NULL branch can match.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KalkulationArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' Every nullable column gets this same pair of parameters, bound to the same source column
        ' and the same Original version. One parameter feeds the IS NULL branch and the other
        ' feeds the equality branch.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' A Float parameter carries a Double. Because the equality compares exactly, a value such
        ' as 0.1 must reach the server unchanged from the Original version of the row to match the
        ' stored float.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The second VarChar column. Size 0 lets SqlClient take the parameter length from the
        ' actual string value, so no maximum length is fixed here for the Original value.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Kalkulation_DataNorm_Netto follows the same Int-flag-plus-Float-value pattern as
        ' Kalkulation. When the Original value is DBNull, the Float parameter itself is NULL, and
        ' only the flag branch of the WHERE clause can succeed.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LeerzeilenAnzahl", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Sent as SmallInt. The Original value was read from the same column, so it fits Int16
        ' unless it was altered in memory and then accepted.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeerzeilenAnzahl", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaterialLohnGetrennt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' TinyInt maps to a .NET Byte; an Original value outside 0 to 255 cannot be represented by
        ' this parameter.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaterialLohnGetrennt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TextDruckenLang", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Bit parameters carry Booleans. An Original True is compared as [TextDruckenLang] = 1; an
        ' Original DBNull sets @IsNull_TextDruckenLang to 1 and skips the equality test.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TextDruckenLang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KundAdrDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' KundAdrDrucken, ArtikelNrDrucken, MengenEinheitDrucken and the next several Bit columns
        ' repeat the flag-and-value pattern exactly. Each pair binds both of its parameters to the
        ' same SourceColumn.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KundAdrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArtikelNrDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelNrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengenEinheitDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengenEinheitDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PauschalPreisKZ9", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' PauschalPreisKZ9 is nullable in the concurrency check, so a row whose Original value is
        ' DBNull still matches through the IS NULL branch.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PauschalPreisKZ9", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NeuPositionieren", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NeuPositionieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzZuschlägeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The parameter names carry the umlaut just as the column does. SourceColumn must equal
        ' the DataColumn name so that the adapter can find the Original value for this parameter.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzZuschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzAbschlägeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzAbschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜberträgeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' ÜberträgeDruck is SmallInt, not Bit, unlike its neighbours ProzZuschlägeDruck and
        ' ProzAbschlägeDruck. Its Original value is sent as Int16.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜberträgeDruck", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EndSummeDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndSummeDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MitZuschlägen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' MitZuschlägen and MitAbschlägen are SmallInt columns despite Bool-like names. Their
        ' Original values are sent as Int16, and the equality compares numbers.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MitZuschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MitAbschlägen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MitAbschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MontageDMProMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Float Original values are compared exactly. A row loaded with MontageDMProMin = 1.5
        ' matches only if the database still holds exactly 1.5 for that ID.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MontageDMProMin", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GemeinkostenVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GemeinkostenVorgabe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AbrechnungMitTitel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' AbrechnungMitTitel, ÜbertrageProTitelZwischenSumme and TitelZusammenVonBisSeite are
        ' nullable Bit columns. Each contributes one Int flag and one Bit value to the DELETE.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AbrechnungMitTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' BlattNrInit is sent as Int (Int32). It is nullable, so DBNull sets the flag above to 1.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' OZMASKE has no @IsNull_OZMASKE companion. The DELETE text compares [OZMASKE] =
        ' @Original_OZMASKE directly, so this single VarChar parameter decides the match for that
        ' column.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZMASKE", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZMASKE", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MwSt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' MwSt as TinyInt: an Original value of 19, for example, is sent as a Byte and compared as
        ' [MwSt] = 19.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwSt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatBedarfMulti", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarfMulti", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Druckwährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Druckwährung and Hauswährung are both SmallInt pairs. Their flags work independently, so
        ' one can be NULL while the other is compared by value.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Hauswährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AB_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' AB_Netto and OhneAB_Vorgänger are nullable Bit columns. Their flags are computed from
        ' the same Original row version as the values.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AB_Netto", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneAB_Vorgänger", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneAB_Vorgänger", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜberträgeProTitel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜberträgeProTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneEPGP", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' OhneEPGP is the nullable base column. OhneEPGP_A_EP and OhneEPGP_E_EP further down are
        ' compared by plain equality and have no flags.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TextDruckenKurz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TextDruckenKurz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ME_inNeueZeile", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ME_inNeueZeile", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' MengeInPaketen has only an Original parameter, matching the plain [MengeInPaketen] =
        ' @Original_MengeInPaketen test in the DELETE text.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeInPaketen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SB_Vertrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' SB_Vertrag and SB_Gewährleistung are nullable Float columns. Both use exact comparison
        ' when their Original values are not DBNull.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SB_Vertrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SB_Gewährleistung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SB_Gewährleistung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' SBAutomatischAbziehen is a Bit compared without a flag. Its lone parameter sits between
        ' the SB_Gewährleistung pair and the BestArtikelNrAusgabe pair.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SBAutomatischAbziehen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SBAutomatischAbziehen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestArtikelNrAusgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' BestArtikelNrAusgabe is SmallInt, not Bit, so its Original value is sent as Int16.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestArtikelNrAusgabe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' LieferscheinMitPreis, Par35aTextDrucken and UnterpositionenDrucken each have a single
        ' Original parameter, matching their flagless equality tests in the text.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferscheinMitPreis", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinMitPreis", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Par35aTextDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterpositionenDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterpositionenDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DrucktexteLKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The NVarChar type keeps Unicode characters in the Original DrucktexteLKZ value intact
        ' for the comparison. Size 0 lets the length follow the string value.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DrucktexteLKZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AuslösungProStdVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' AuslösungProStdVorgabe, LPreisKalkAufschlag and LPreisKalkNettoAufschlag are three
        ' consecutive nullable Float pairs with identical handling.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuslösungProStdVorgabe", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LPreisKalkAufschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LPreisKalkAufschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' LeerzeilenInPaketen, HierarchieSummenSplitten and BilderDrucken form another run of
        ' flagless Bit comparisons.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeerzeilenInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenInPaketen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HierarchieSummenSplitten", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HierarchieSummenSplitten", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BilderDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BilderDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DebitorenAbgleich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' DebitorenAbgleich is a nullable TinyInt, so its Original value must fit in 0 to 255.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebitorenAbgleich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' From AuftBest_AD through RohstoffeKalkulieren, every column is a Bit compared only by
        ' equality. Each therefore needs exactly one Original parameter and no IsNull flag.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftBest_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftBest_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ABRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ABRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EinleitendeGAEBTexte", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinleitendeGAEBTexte", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarf_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarf_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP_A_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_A_EP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP_E_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_E_EP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErweiterteABRechnungsausgabe", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErweiterteABRechnungsausgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRechVorABAbzugBuchen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRechVorABAbzugBuchen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' RohstoffeKalkulieren comes after SchlussRechVorABAbzugBuchen here, following the DELETE
        ' text rather than the mapping order. Since binding is by name, either order works.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RohstoffeKalkulieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RohstoffeKalkulieren", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' IDBankverbindung is the last nullable column. The flag lets a row with no Original value
        ' still be deleted.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' Sent as Int. A non-null Original value is compared by equality with the stored key
        ' value.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' This is the final DELETE parameter. Together with the ones above, it supplies every
        ' placeholder in the DELETE text, and a placeholder without a parameter would make SQL
        ' Server reject the batch.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Par35aTextDruckenLohnGesamt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDruckenLohnGesamt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' InsertCommand is run by Update for each DataRow in the Added state. Its parameters read
        ' the Current version, since an added row has no Original version.
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        ' The same connection is used as for DELETE, so inserts and deletes within one Update call
        ' share it. The adapter opens and closes it as needed.
        Me._adapter.InsertCommand.Connection = Me.Connection
        ' The INSERT lists every column except ID, so the server assigns ID as an identity. The
        ' second statement, separated by CR LF, selects the stored row WHERE ID =
        ' SCOPE_IDENTITY(), the identity value created in this scope, which triggers inserting
        ' elsewhere do not alter. The adapter copies that returned row through the table mapping
        ' into the DataRow, so the new ID and any stored values appear in memory.
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_DruckForm] ([KalkulationArt], [Kalkulation], [Kalkulation_D" & _
            "ataNorm_Art], [Kalkulation_DataNorm_Netto], [LeerzeilenAnzahl], [MaterialLohnGet" & _
            "rennt], [TextDruckenLang], [KundAdrDrucken], [ArtikelNrDrucken], [MengenEinheitD" & _
            "rucken], [BeschreibungsArtikelDruck], [PauschalPreisKZ9], [NeuPositionieren], [Pr" & _
            "ozZuschlägeDruck], [ProzAbschlägeDruck], [ÜberträgeDruck], [EndSummeDrucken], [M" & _
            "itZuschlägen], [MitAbschlägen], [MontageDMProMin], [GemeinkostenVorgabe], [Lohnge" & _
            "bundeneKostenVorgabe], [AbrechnungMitTitel], [ÜbertrageProTitelZwischenSumme], [" & _
            "TitelZusammenVonBisSeite], [BlattNrInit], [OZMASKE], [MwSt], [MatBedarfMulti], [D" & _
            "ruckwährung], [Hauswährung], [AB_Netto], [OhneAB_Vorgänger], [ÜberträgeProTitel]," & _
            " [OhneEPGP], [TextDruckenKurz], [ME_inNeueZeile], [MengeInPaketen], [SB_Vertrag]," & _
            " [SB_Gewährleistung], [SBAutomatischAbziehen], [BestArtikelNrAusgabe], [Lieferschei" & _
            "nMitPreis], [Par35aTextDrucken], [UnterpositionenDrucken], [DrucktexteLKZ], [Auslö" & _
            "sungProStdVorgabe], [LPreisKalkAufschlag], [LPreisKalkNettoAufschlag], [LeerzeilenI" & _
            "nPaketen], [HierarchieSummenSplitten], [BilderDrucken], [DebitorenAbgleich], [Auf" & _
            "tBest_AD], [AuftBest_ED], [SchlussRech_AD], [SchlussRech_ED], [ABRech_AD], [ABRech" & _
            "_ED], [EinleitendeGAEBTexte], [MatBedarf_AD], [MatBedarf_ED], [OhneEPGP_A_EP], [Oh" & _
            "neEPGP_E_EP], [ErweiterteABRechnungsausgabe], [SchlussRechVorABAbzugBuchen], [Rohs" & _
            "toffeKalkulieren], [IDBankverbindung], [Par35aTextDruckenLohnGesamt]) VALUES (@Kal" & _
            "kulationArt, @Kalkulation, @Kalkulation_DataNorm_Art, @Kalkulation_DataNorm_Netto" & _
            ", @LeerzeilenAnzahl, @MaterialLohnGetrennt, @TextDruckenLang, @KundAdrDrucken, @A" & _
            "rtikelNrDrucken, @MengenEinheitDrucken, @BeschreibungsArtikelDruck, @PauschalPrei" & _
            "sKZ9, @NeuPositionieren, @ProzZuschlägeDruck, @ProzAbschlägeDruck, @ÜberträgeDruc" & _
            "k, @EndSummeDrucken, @MitZuschlägen, @MitAbschlägen, @MontageDMProMin, @Gemeinkos" & _
            "tenVorgabe, @LohngebundeneKostenVorgabe, @AbrechnungMitTitel, @ÜbertrageProTitelZ" & _
            "wischenSumme, @TitelZusammenVonBisSeite, @BlattNrInit, @OZMASKE, @MwSt, @MatBedar" & _
            "fMulti, @Druckwährung, @Hauswährung, @AB_Netto, @OhneAB_Vorgänger, @ÜberträgeProT" & _
            "itel, @OhneEPGP, @TextDruckenKurz, @ME_inNeueZeile, @MengeInPaketen, @SB_Vertrag," & _
            " @SB_Gewährleistung, @SBAutomatischAbziehen, @BestArtikelNrAusgabe, @LieferscheinMi" & _
            "tPreis, @Par35aTextDrucken, @UnterpositionenDrucken, @DrucktexteLKZ, @AuslösungPro" & _
            "StdVorgabe, @LPreisKalkAufschlag, @LPreisKalkNettoAufschlag, @LeerzeilenInPaketen," & _
            " @HierarchieSummenSplitten, @BilderDrucken, @DebitorenAbgleich, @AuftBest_AD, @Auf" & _
            "tBest_ED, @SchlussRech_AD, @SchlussRech_ED, @ABRech_AD, @ABRech_ED, @EinleitendeGA" & _
            "EBTexte, @MatBedarf_AD, @MatBedarf_ED, @OhneEPGP_A_EP, @OhneEPGP_E_EP, @Erweitert" & _
            "eABRechnungsausgabe, @SchlussRechVorABAbzugBuchen, @RohstoffeKalkulieren, @ID" & _
            "Bankverbindung, @Par35aTextDruckenLohnGesamt);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT ID, Kalku" & _
            "lationArt, Kalkulation, Kalkulation_DataNorm_Art, Kalkulation_DataNorm_Netto, Le" & _
            "erzeilenAnzahl, MaterialLohnGetrennt, TextDruckenLang, KundAdrDrucken, ArtikelNr" & _
            "Drucken, MengenEinheitDrucken, BeschreibungsArtikelDruck, PauschalPreisKZ9, NeuPo" & _
            "sitionieren, ProzZuschlägeDruck, ProzAbschlägeDruck, ÜberträgeDruck, EndSummeDruc" & _
            "ken, MitZuschlägen, MitAbschlägen, MontageDMProMin, GemeinkostenVorgabe, Lohngebu" & _
            "ndeneKostenVorgabe, AbrechnungMitTitel, ÜbertrageProTitelZwischenSumme, TitelZusa" & _
            "mmenVonBisSeite, BlattNrInit, OZMASKE, MwSt, MatBedarfMulti, Druckwährung, Hausw" & _
            "ährung, AB_Netto, OhneAB_Vorgänger, ÜberträgeProTitel, OhneEPGP, TextDruckenKurz," & _
            " ME_inNeueZeile, MengeInPaketen, SB_Vertrag, SB_Gewährleistung, SBAutomatischAbzie" & _
            "hen, BestArtikelNrAusgabe, LieferscheinMitPreis, Par35aTextDrucken, UnterpositionenD" & _
            "rucken, DrucktexteLKZ, AuslösungProStdVorgabe, LPreisKalkAufschlag, LPreisKalkNet" & _
            "toAufschlag, LeerzeilenInPaketen, HierarchieSummenSplitten, BilderDrucken, Debitor" & _
            "enAbgleich, AuftBest_AD, AuftBest_ED, SchlussRech_AD, SchlussRech_ED, ABRech_AD, " & _
            "ABRech_ED, EinleitendeGAEBTexte, MatBedarf_AD, MatBedarf_ED, OhneEPGP_A_EP, OhneE" & _
            "PGP_E_EP, ErweiterteABRechnungsausgabe, SchlussRechVorABAbzugBuchen, Rohstoffe" & _
            "Kalkulieren, IDBankverbindung, Par35aTextDruckenLohnGesamt FROM Auftrag_DruckF" & _
            "orm WHERE (ID = SCOPE_IDENTITY())"
        ' The two statements run as one text batch. Their parameters come only from the INSERT
        ' part, because the SELECT uses SCOPE_IDENTITY() instead of a parameter.
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        ' DataRowVersion.Current supplies the value the user entered. A DBNull in the DataRow is
        ' sent as NULL, and with no IsNull flags involved, INSERT accepts NULL for any column
        ' whose table definition allows it.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkulationArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' SqlDbType.[Float] is the same enum member that the DELETE parameters name without
        ' brackets. The brackets only escape the identifier and do not change the type.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The inserted LeerzeilenAnzahl must fit in Int16. An out-of-range Current value makes the
        ' conversion fail for this row during Update.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeerzeilenAnzahl", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The inserted MaterialLohnGetrennt is converted to a Byte, so only 0 to 255 can be
        ' written.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialLohnGetrennt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextDruckenLang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundAdrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheitDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PauschalPreisKZ9", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NeuPositionieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzZuschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzAbschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' ÜberträgeDruck, MitZuschlägen and MitAbschlägen are inserted as SmallInt, while their
        ' neighbours are Bit. A new column added here must take the type that its mapping and the
        ' other two commands use.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜberträgeDruck", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndSummeDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitZuschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitAbschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageDMProMin", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GemeinkostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbrechnungMitTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' BlattNrInit is inserted as Int32.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' OZMASKE is inserted from its Current value like any other column. Only the DELETE and
        ' UPDATE commands treat it differently, through their flagless comparison.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZMASKE", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZMASKE", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarfMulti", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AB_Netto", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneAB_Vorgänger", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜberträgeProTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextDruckenKurz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ME_inNeueZeile", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' MengeInPaketen and the other flagless columns get an ordinary Current-value parameter in
        ' INSERT; the distinction only matters in WHERE clauses.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeInPaketen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SB_Vertrag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SB_Gewährleistung", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SBAutomatischAbziehen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SBAutomatischAbziehen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' BestArtikelNrAusgabe is inserted as SmallInt.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestArtikelNrAusgabe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinMitPreis", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinMitPreis", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35aTextDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterpositionenDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterpositionenDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' DrucktexteLKZ is inserted as Unicode text.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DrucktexteLKZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStdVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LPreisKalkAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeerzeilenInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenInPaketen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HierarchieSummenSplitten", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HierarchieSummenSplitten", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BilderDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BilderDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' DebitorenAbgleich is inserted as TinyInt.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebitorenAbgleich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftBest_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftBest_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ABRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ABRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EinleitendeGAEBTexte", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinleitendeGAEBTexte", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarf_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarf_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP_A_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_A_EP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP_E_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_E_EP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErweiterteABRechnungsausgabe", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErweiterteABRechnungsausgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRechVorABAbzugBuchen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRechVorABAbzugBuchen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RohstoffeKalkulieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RohstoffeKalkulieren", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' IDBankverbindung is inserted as Int. DBNull in the DataRow becomes NULL in the new row.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The final INSERT parameter. Each of the 69 non-ID columns in the VALUES list has exactly
        ' one Current-value parameter of the same name.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35aTextDruckenLohnGesamt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDruckenLohnGesamt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' UpdateCommand is run for each DataRow in the Modified state. Unlike INSERT and DELETE,
        ' it needs both row versions: Current values for the SET list and Original values for the
        ' WHERE clause.
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        ' The same connection is used as for the other two commands, so a single Update call can
        ' mix all three kinds of rows over it.
        Me._adapter.UpdateCommand.Connection = Me.Connection
        ' The SET list writes every column except ID from the Current values. The WHERE clause is
        ' the same concurrency test as in DELETE, built from the Original values. The trailing
        ' SELECT rereads the row by @ID so that stored values are copied back into the DataRow.
        ' Worked example: a row loaded with MwSt 1, changed to 2 by another user before this save,
        ' makes WHERE [MwSt] = 1 match nothing, so Update raises DBConcurrencyException.
        Me._adapter.UpdateCommand.CommandText = "UPDATE [Auftrag_DruckForm] SET [KalkulationArt] = @KalkulationArt, [Kalkulation]" & _
            " = @Kalkulation, [Kalkulation_DataNorm_Art] = @Kalkulation_DataNorm_Art, [Kalkula" & _
            "tion_DataNorm_Netto] = @Kalkulation_DataNorm_Netto, [LeerzeilenAnzahl] = @Leerzei" & _
            "lenAnzahl, [MaterialLohnGetrennt] = @MaterialLohnGetrennt, [TextDruckenLang] = @T" & _
            "extDruckenLang, [KundAdrDrucken] = @KundAdrDrucken, [ArtikelNrDrucken] = @Artikel" & _
            "NrDrucken, [MengenEinheitDrucken] = @MengenEinheitDrucken, [BeschreibungsArtikelD" & _
            "ruck] = @BeschreibungsArtikelDruck, [PauschalPreisKZ9] = @PauschalPreisKZ9, [NeuP" & _
            "ositionieren] = @NeuPositionieren, [ProzZuschlägeDruck] = @ProzZuschlägeDruck, [P" & _
            "rozAbschlägeDruck] = @ProzAbschlägeDruck, [ÜberträgeDruck] = @ÜberträgeDruck, [En" & _
            "dSummeDrucken] = @EndSummeDrucken, [MitZuschlägen] = @MitZuschlägen, [MitAbschläge" & _
            "n] = @MitAbschlägen, [MontageDMProMin] = @MontageDMProMin, [GemeinkostenVorgabe] =" & _
            " @GemeinkostenVorgabe, [LohngebundeneKostenVorgabe] = @LohngebundeneKostenVorgabe," & _
            " [AbrechnungMitTitel] = @AbrechnungMitTitel, [ÜbertrageProTitelZwischenSumme] = @" & _
            "ÜbertrageProTitelZwischenSumme, [TitelZusammenVonBisSeite] = @TitelZusammenVonBis" & _
            "Seite, [BlattNrInit] = @BlattNrInit, [OZMASKE] = @OZMASKE, [MwSt] = @MwSt, [MatBe" & _
            "darfMulti] = @MatBedarfMulti, [Druckwährung] = @Druckwährung, [Hauswährung] = @Ha" & _
            "uswährung, [AB_Netto] = @AB_Netto, [OhneAB_Vorgänger] = @OhneAB_Vorgänger, [Überträ" & _
            "geProTitel] = @ÜberträgeProTitel, [OhneEPGP] = @OhneEPGP, [TextDruckenKurz] = @Tex" & _
            "tDruckenKurz, [ME_inNeueZeile] = @ME_inNeueZeile, [MengeInPaketen] = @MengeInPaket" & _
            "en, [SB_Vertrag] = @SB_Vertrag, [SB_Gewährleistung] = @SB_Gewährleistung, [SBAuto" & _
            "matischAbziehen] = @SBAutomatischAbziehen, [BestArtikelNrAusgabe] = @BestArtikelNr" & _
            "Ausgabe, [LieferscheinMitPreis] = @LieferscheinMitPreis, [Par35aTextDrucken] = @Pa" & _
            "r35aTextDrucken, [UnterpositionenDrucken] = @UnterpositionenDrucken, [DrucktexteL" & _
            "KZ] = @DrucktexteLKZ, [AuslösungProStdVorgabe] = @AuslösungProStdVorgabe, [LPreis" & _
            "KalkAufschlag] = @LPreisKalkAufschlag, [LPreisKalkNettoAufschlag] = @LPreisKalkNe" & _
            "ttoAufschlag, [LeerzeilenInPaketen] = @LeerzeilenInPaketen, [HierarchieSummenSpli" & _
            "tten] = @HierarchieSummenSplitten, [BilderDrucken] = @BilderDrucken, [DebitorenAbg" & _
            "leich] = @DebitorenAbgleich, [AuftBest_AD] = @AuftBest_AD, [AuftBest_ED] = @AuftBe" & _
            "st_ED, [SchlussRech_AD] = @SchlussRech_AD, [SchlussRech_ED] = @SchlussRech_ED, [AB" & _
            "Rech_AD] = @ABRech_AD, [ABRech_ED] = @ABRech_ED, [EinleitendeGAEBTexte] = @Einleit" & _
            "endeGAEBTexte, [MatBedarf_AD] = @MatBedarf_AD, [MatBedarf_ED] = @MatBedarf_ED, [O" & _
            "hneEPGP_A_EP] = @OhneEPGP_A_EP, [OhneEPGP_E_EP] = @OhneEPGP_E_EP, [ErweiterteABRec" & _
            "hnungsausgabe] = @ErweiterteABRechnungsausgabe, [SchlussRechVorABAbzugBuchen] = @S" & _
            "chlussRechVorABAbzugBuchen, [RohstoffeKalkulieren] = @RohstoffeKalkulieren, [IDBan" & _
            "kverbindung] = @IDBankverbindung, [Par35aTextDruckenLohnGesamt] = @Par35aTextDrucke" & _
            "nLohnGesamt WHERE (([ID] = @Original_ID) AND ((@IsNull_KalkulationArt = 1 AND [Ka" & _
            "lkulationArt] IS NULL) OR ([KalkulationArt] = @Original_KalkulationArt)) AND ((@I" & _
            "sNull_Kalkulation = 1 AND [Kalkulation] IS NULL) OR ([Kalkulation] = @Original_Kal" & _
            "kulation)) AND ((@IsNull_Kalkulation_DataNorm_Art = 1 AND [Kalkulation_DataNorm_A" & _
            "rt] IS NULL) OR ([Kalkulation_DataNorm_Art] = @Original_Kalkulation_DataNorm_Art)" & _
            ") AND ((@IsNull_Kalkulation_DataNorm_Netto = 1 AND [Kalkulation_DataNorm_Netto] I" & _
            "S NULL) OR ([Kalkulation_DataNorm_Netto] = @Original_Kalkulation_DataNorm_Netto))" & _
            " AND ((@IsNull_LeerzeilenAnzahl = 1 AND [LeerzeilenAnzahl] IS NULL) OR ([Leerzeil" & _
            "enAnzahl] = @Original_LeerzeilenAnzahl)) AND ((@IsNull_MaterialLohnGetrennt = 1 AN" & _
            "D [MaterialLohnGetrennt] IS NULL) OR ([MaterialLohnGetrennt] = @Original_Material" & _
            "LohnGetrennt)) AND ((@IsNull_TextDruckenLang = 1 AND [TextDruckenLang] IS NULL) O" & _
            "R ([TextDruckenLang] = @Original_TextDruckenLang)) AND ((@IsNull_KundAdrDrucken =" & _
            " 1 AND [KundAdrDrucken] IS NULL) OR ([KundAdrDrucken] = @Original_KundAdrDrucken)" & _
            ") AND ((@IsNull_ArtikelNrDrucken = 1 AND [ArtikelNrDrucken] IS NULL) OR ([Artikel" & _
            "NrDrucken] = @Original_ArtikelNrDrucken)) AND ((@IsNull_MengenEinheitDrucken = 1 " & _
            "AND [MengenEinheitDrucken] IS NULL) OR ([MengenEinheitDrucken] = @Original_MengenE" & _
            "inheitDrucken)) AND ((@IsNull_BeschreibungsArtikelDruck = 1 AND [BeschreibungsArti" & _
            "kelDruck] IS NULL) OR ([BeschreibungsArtikelDruck] = @Original_BeschreibungsArtik" & _
            "elDruck)) AND ((@IsNull_PauschalPreisKZ9 = 1 AND [PauschalPreisKZ9] IS NULL) OR (" & _
            "[PauschalPreisKZ9] = @Original_PauschalPreisKZ9)) AND ((@IsNull_NeuPositionieren " & _
            "= 1 AND [NeuPositionieren] IS NULL) OR ([NeuPositionieren] = @Original_NeuPositio" & _
            "nieren)) AND ((@IsNull_ProzZuschlägeDruck = 1 AND [ProzZuschlägeDruck] IS NULL) O" & _
            "R ([ProzZuschlägeDruck] = @Original_ProzZuschlägeDruck)) AND ((@IsNull_ProzAbschl" & _
            "ägeDruck = 1 AND [ProzAbschlägeDruck] IS NULL) OR ([ProzAbschlägeDruck] = @Origina" & _
            "l_ProzAbschlägeDruck)) AND ((@IsNull_ÜberträgeDruck = 1 AND [ÜberträgeDruck] IS NU" & _
            "LL) OR ([ÜberträgeDruck] = @Original_ÜberträgeDruck)) AND ((@IsNull_EndSummeDruck" & _
            "en = 1 AND [EndSummeDrucken] IS NULL) OR ([EndSummeDrucken] = @Original_EndSummeDr" & _
            "ucken)) AND ((@IsNull_MitZuschlägen = 1 AND [MitZuschlägen] IS NULL) OR ([MitZuschl" & _
            "ägen] = @Original_MitZuschlägen)) AND ((@IsNull_MitAbschlägen = 1 AND [MitAbschläg" & _
            "en] IS NULL) OR ([MitAbschlägen] = @Original_MitAbschlägen)) AND ((@IsNull_Montage" & _
            "DMProMin = 1 AND [MontageDMProMin] IS NULL) OR ([MontageDMProMin] = @Original_Mont" & _
            "ageDMProMin)) AND ((@IsNull_GemeinkostenVorgabe = 1 AND [GemeinkostenVorgabe] IS N" & _
            "ULL) OR ([GemeinkostenVorgabe] = @Original_GemeinkostenVorgabe)) AND ((@IsNull_Loh" & _
            "ngebundeneKostenVorgabe = 1 AND [LohngebundeneKostenVorgabe] IS NULL) OR ([Lohngeb" & _
            "undeneKostenVorgabe] = @Original_LohngebundeneKostenVorgabe)) AND ((@IsNull_Abrech" & _
            "nungMitTitel = 1 AND [AbrechnungMitTitel] IS NULL) OR ([AbrechnungMitTitel] = @Ori" & _
            "ginal_AbrechnungMitTitel)) AND ((@IsNull_ÜbertrageProTitelZwischenSumme = 1 AND [" & _
            "ÜbertrageProTitelZwischenSumme] IS NULL) OR ([ÜbertrageProTitelZwischenSumme] = @" & _
            "Original_ÜbertrageProTitelZwischenSumme)) AND ((@IsNull_TitelZusammenVonBisSeite " & _
            "= 1 AND [TitelZusammenVonBisSeite] IS NULL) OR ([TitelZusammenVonBisSeite] = @Orig" & _
            "inal_TitelZusammenVonBisSeite)) AND ((@IsNull_BlattNrInit = 1 AND [BlattNrInit] IS" & _
            " NULL) OR ([BlattNrInit] = @Original_BlattNrInit)) AND ([OZMASKE] = @Original_OZMA" & _
            "SKE) AND ((@IsNull_MwSt = 1 AND [MwSt] IS NULL) OR ([MwSt] = @Original_MwSt)) AND " & _
            "((@IsNull_MatBedarfMulti = 1 AND [MatBedarfMulti] IS NULL) OR ([MatBedarfMulti] =" & _
            " @Original_MatBedarfMulti)) AND ((@IsNull_Druckwährung = 1 AND [Druckwährung] IS " & _
            "NULL) OR ([Druckwährung] = @Original_Druckwährung)) AND ((@IsNull_Hauswährung = 1" & _
            " AND [Hauswährung] IS NULL) OR ([Hauswährung] = @Original_Hauswährung)) AND ((@Is" & _
            "Null_AB_Netto = 1 AND [AB_Netto] IS NULL) OR ([AB_Netto] = @Original_AB_Netto)) A" & _
            "ND ((@IsNull_OhneAB_Vorgänger = 1 AND [OhneAB_Vorgänger] IS NULL) OR ([OhneAB_Vo" & _
            "rgänger] = @Original_OhneAB_Vorgänger)) AND ((@IsNull_ÜberträgeProTitel = 1 AND [" & _
            "ÜberträgeProTitel] IS NULL) OR ([ÜberträgeProTitel] = @Original_ÜberträgeProTitel" & _
            ")) AND ((@IsNull_OhneEPGP = 1 AND [OhneEPGP] IS NULL) OR ([OhneEPGP] = @Original_" & _
            "OhneEPGP)) AND ((@IsNull_TextDruckenKurz = 1 AND [TextDruckenKurz] IS NULL) OR ([T" & _
            "extDruckenKurz] = @Original_TextDruckenKurz)) AND ((@IsNull_ME_inNeueZeile = 1 AN" & _
            "D [ME_inNeueZeile] IS NULL) OR ([ME_inNeueZeile] = @Original_ME_inNeueZeile)) AND" & _
            " ([MengeInPaketen] = @Original_MengeInPaketen) AND ((@IsNull_SB_Vertrag = 1 AND [" & _
            "SB_Vertrag] IS NULL) OR ([SB_Vertrag] = @Original_SB_Vertrag)) AND ((@IsNull_SB_Ge" & _
            "währleistung = 1 AND [SB_Gewährleistung] IS NULL) OR ([SB_Gewährleistung] = @Origi" & _
            "nal_SB_Gewährleistung)) AND ([SBAutomatischAbziehen] = @Original_SBAutomatischAbzi" & _
            "ehen) AND ((@IsNull_BestArtikelNrAusgabe = 1 AND [BestArtikelNrAusgabe] IS NULL) O" & _
            "R ([BestArtikelNrAusgabe] = @Original_BestArtikelNrAusgabe)) AND ([LieferscheinMit" & _
            "Preis] = @Original_LieferscheinMitPreis) AND ([Par35aTextDrucken] = @Original_Par3" & _
            "5aTextDrucken) AND ([UnterpositionenDrucken] = @Original_UnterpositionenDrucken) " & _
            "AND ((@IsNull_DrucktexteLKZ = 1 AND [DrucktexteLKZ] IS NULL) OR ([DrucktexteLKZ] " & _
            "= @Original_DrucktexteLKZ)) AND ((@IsNull_AuslösungProStdVorgabe = 1 AND [Auslösu" & _
            "ngProStdVorgabe] IS NULL) OR ([AuslösungProStdVorgabe] = @Original_AuslösungProSt" & _
            "dVorgabe)) AND ((@IsNull_LPreisKalkAufschlag = 1 AND [LPreisKalkAufschlag] IS NULL" & _
            ") OR ([LPreisKalkAufschlag] = @Original_LPreisKalkAufschlag)) AND ((@IsNull_LPreis" & _
            "KalkNettoAufschlag = 1 AND [LPreisKalkNettoAufschlag] IS NULL) OR ([LPreisKalkNet" & _
            "toAufschlag] = @Original_LPreisKalkNettoAufschlag)) AND ([LeerzeilenInPaketen] = @" & _
            "Original_LeerzeilenInPaketen) AND ([HierarchieSummenSplitten] = @Original_Hierarch" & _
            "ieSummenSplitten) AND ([BilderDrucken] = @Original_BilderDrucken) AND ((@IsNull_De" & _
            "bitorenAbgleich = 1 AND [DebitorenAbgleich] IS NULL) OR ([DebitorenAbgleich] = @Or" & _
            "iginal_DebitorenAbgleich)) AND ([AuftBest_AD] = @Original_AuftBest_AD) AND ([Auft" & _
            "Best_ED] = @Original_AuftBest_ED) AND ([SchlussRech_AD] = @Original_SchlussRech_AD" & _
            ") AND ([SchlussRech_ED] = @Original_SchlussRech_ED) AND ([ABRech_AD] = @Original_A" & _
            "BRech_AD) AND ([ABRech_ED] = @Original_ABRech_ED) AND ([EinleitendeGAEBTexte] = @O" & _
            "riginal_EinleitendeGAEBTexte) AND ([MatBedarf_AD] = @Original_MatBedarf_AD) AND (" & _
            "[MatBedarf_ED] = @Original_MatBedarf_ED) AND ([OhneEPGP_A_EP] = @Original_OhneEPG" & _
            "P_A_EP) AND ([OhneEPGP_E_EP] = @Original_OhneEPGP_E_EP) AND ([ErweiterteABRechnung" & _
            "sausgabe] = @Original_ErweiterteABRechnungsausgabe) AND ([SchlussRechVorABAbzugBuc" & _
            "hen] = @Original_SchlussRechVorABAbzugBuchen) AND ([RohstoffeKalkulieren] = @Origi" & _
            "nal_RohstoffeKalkulieren) AND ((@IsNull_IDBankverbindung = 1 AND [IDBankverbindun" & _
            "g] IS NULL) OR ([IDBankverbindung] = @Original_IDBankverbindung)) AND ([Par35aText" & _
            "DruckenLohnGesamt] = @Original_Par35aTextDruckenLohnGesamt));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT I" & _
            "D, KalkulationArt, Kalkulation, Kalkulation_DataNorm_Art, Kalkulation_DataNorm_N" & _
            "etto, LeerzeilenAnzahl, MaterialLohnGetrennt, TextDruckenLang, KundAdrDrucken, Ar" & _
            "tikelNrDrucken, MengenEinheitDrucken, BeschreibungsArtikelDruck, PauschalPreisKZ9" & _
            ", NeuPositionieren, ProzZuschlägeDruck, ProzAbschlägeDruck, ÜberträgeDruck, EndS" & _
            "ummeDrucken, MitZuschlägen, MitAbschlägen, MontageDMProMin, GemeinkostenVorgabe, " & _
            "LohngebundeneKostenVorgabe, AbrechnungMitTitel, ÜbertrageProTitelZwischenSumme, T" & _
            "itelZusammenVonBisSeite, BlattNrInit, OZMASKE, MwSt, MatBedarfMulti, Druckwährung" & _
            ", Hauswährung, AB_Netto, OhneAB_Vorgänger, ÜberträgeProTitel, OhneEPGP, TextDruck" & _
            "enKurz, ME_inNeueZeile, MengeInPaketen, SB_Vertrag, SB_Gewährleistung, SBAutomatis" & _
            "chAbziehen, BestArtikelNrAusgabe, LieferscheinMitPreis, Par35aTextDrucken, Unterpo" & _
            "sitionenDrucken, DrucktexteLKZ, AuslösungProStdVorgabe, LPreisKalkAufschlag, LPrei" & _
            "sKalkNettoAufschlag, LeerzeilenInPaketen, HierarchieSummenSplitten, BilderDrucken," & _
            " DebitorenAbgleich, AuftBest_AD, AuftBest_ED, SchlussRech_AD, SchlussRech_ED, ABRe" & _
            "ch_AD, ABRech_ED, EinleitendeGAEBTexte, MatBedarf_AD, MatBedarf_ED, OhneEPGP_A_EP," & _
            " OhneEPGP_E_EP, ErweiterteABRechnungsausgabe, SchlussRechVorABAbzugBuchen, Rohstof" & _
            "feKalkulieren, IDBankverbindung, Par35aTextDruckenLohnGesamt FROM Auftrag_DruckFor" & _
            "m WHERE (ID = @ID)"
        ' The batch holds the UPDATE and the refreshing SELECT. Both run only once per modified
        ' row, and the SELECT returns the row as it is stored after the UPDATE.
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        ' The SET parameters come first and read DataRowVersion.Current. Their names carry no
        ' prefix, while the WHERE parameters below use the Original_ and IsNull_ prefixes, so one
        ' command can hold both versions of the same column.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkulationArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The new Kalkulation value is sent as a Double. Its Original counterpart further down is
        ' a separate parameter with the same SourceColumn but a different row version.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The new LeerzeilenAnzahl must fit in Int16.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeerzeilenAnzahl", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The new MaterialLohnGetrennt must fit in 0 to 255.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialLohnGetrennt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextDruckenLang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundAdrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengenEinheitDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PauschalPreisKZ9", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NeuPositionieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzZuschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzAbschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' ÜberträgeDruck is written as SmallInt, keeping the same type as in INSERT and DELETE for
        ' this column.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜberträgeDruck", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndSummeDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitZuschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitAbschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageDMProMin", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GemeinkostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbrechnungMitTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' BlattNrInit is written as Int32.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' A changed OZMASKE is written here. Its Original value, compared in the WHERE clause,
        ' must still equal the stored one for the update to apply.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZMASKE", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZMASKE", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MwSt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarfMulti", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AB_Netto", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneAB_Vorgänger", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ÜberträgeProTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TextDruckenKurz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ME_inNeueZeile", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' MengeInPaketen is written as Bit from the Current value.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeInPaketen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SB_Vertrag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SB_Gewährleistung", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SBAutomatischAbziehen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SBAutomatischAbziehen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestArtikelNrAusgabe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinMitPreis", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinMitPreis", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35aTextDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UnterpositionenDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterpositionenDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' DrucktexteLKZ is written as NVarChar.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DrucktexteLKZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStdVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LPreisKalkAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LeerzeilenInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenInPaketen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HierarchieSummenSplitten", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HierarchieSummenSplitten", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BilderDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BilderDrucken", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' DebitorenAbgleich is written as TinyInt.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DebitorenAbgleich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftBest_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftBest_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ABRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ABRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EinleitendeGAEBTexte", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinleitendeGAEBTexte", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarf_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_AD", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedarf_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_ED", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP_A_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_A_EP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneEPGP_E_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_E_EP", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ErweiterteABRechnungsausgabe", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErweiterteABRechnungsausgabe", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRechVorABAbzugBuchen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRechVorABAbzugBuchen", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RohstoffeKalkulieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RohstoffeKalkulieren", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' IDBankverbindung is written as Int. Setting it to DBNull writes NULL.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' The last SET parameter. From here on, the parameters feed the WHERE clause and the
        ' SELECT.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Par35aTextDruckenLohnGesamt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDruckenLohnGesamt", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        ' @Original_ID identifies the row as it was loaded. The SET list never assigns ID, so this
        ' key is not changed by the update itself.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The flag follows the same rule as in DELETE: 1 when the Original KalkulationArt is
        ' DBNull, 0 otherwise. So a row whose value was NULL when loaded still matches.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KalkulationArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' If the Current KalkulationArt differs from this Original value, SET writes the new one
        ' while WHERE checks the old one. Both parameters read the same DataColumn.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KalkulationArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkulationArt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original Float value must equal the stored value exactly for the update to apply.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation_DataNorm_Art", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Art", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Kalkulation_DataNorm_Netto", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kalkulation_DataNorm_Netto", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LeerzeilenAnzahl", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original LeerzeilenAnzahl is compared as Int16.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeerzeilenAnzahl", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenAnzahl", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaterialLohnGetrennt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original MaterialLohnGetrennt is compared as a Byte.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaterialLohnGetrennt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialLohnGetrennt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TextDruckenLang", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TextDruckenLang", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenLang", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KundAdrDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KundAdrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundAdrDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ArtikelNrDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ArtikelNrDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNrDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MengenEinheitDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengenEinheitDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengenEinheitDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BeschreibungsArtikelDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeschreibungsArtikelDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_PauschalPreisKZ9", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PauschalPreisKZ9", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PauschalPreisKZ9", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_NeuPositionieren", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NeuPositionieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NeuPositionieren", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzZuschlägeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzZuschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzZuschlägeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProzAbschlägeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProzAbschlägeDruck", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzAbschlägeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜberträgeDruck", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original ÜberträgeDruck is compared as SmallInt. Its flag above lets a NULL Original
        ' value match too.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜberträgeDruck", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeDruck", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_EndSummeDrucken", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EndSummeDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndSummeDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MitZuschlägen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MitZuschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitZuschlägen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MitAbschlägen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MitAbschlägen", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitAbschlägen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MontageDMProMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MontageDMProMin", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageDMProMin", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GemeinkostenVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GemeinkostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohngebundeneKostenVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebundeneKostenVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AbrechnungMitTitel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AbrechnungMitTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbrechnungMitTitel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜbertrageProTitelZwischenSumme", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜbertrageProTitelZwischenSumme", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TitelZusammenVonBisSeite", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TitelZusammenVonBisSeite", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original BlattNrInit is compared as Int32.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlattNrInit", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BlattNrInit", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' OZMASKE has only this Original parameter in the WHERE section; no @IsNull_OZMASKE exists
        ' in either DELETE or UPDATE.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OZMASKE", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZMASKE", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MwSt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original MwSt is compared as TinyInt.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MwSt", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MwSt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatBedarfMulti", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarfMulti", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarfMulti", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Druckwährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Druckwährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Druckwährung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Hauswährung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Hauswährung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Hauswährung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AB_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AB_Netto", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AB_Netto", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneAB_Vorgänger", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneAB_Vorgänger", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneAB_Vorgänger", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ÜberträgeProTitel", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ÜberträgeProTitel", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ÜberträgeProTitel", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneEPGP", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_TextDruckenKurz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TextDruckenKurz", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TextDruckenKurz", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ME_inNeueZeile", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ME_inNeueZeile", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ME_inNeueZeile", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' MengeInPaketen's Original value is compared without a flag, as in DELETE.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeInPaketen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SB_Vertrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SB_Vertrag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Vertrag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SB_Gewährleistung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SB_Gewährleistung", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SB_Gewährleistung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' SBAutomatischAbziehen's Original value is compared without a flag.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SBAutomatischAbziehen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SBAutomatischAbziehen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_BestArtikelNrAusgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BestArtikelNrAusgabe", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestArtikelNrAusgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' LieferscheinMitPreis, Par35aTextDrucken and UnterpositionenDrucken each add one flagless
        ' Original comparison to the UPDATE WHERE clause.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferscheinMitPreis", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinMitPreis", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Par35aTextDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UnterpositionenDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UnterpositionenDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DrucktexteLKZ", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original DrucktexteLKZ is compared as Unicode text.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DrucktexteLKZ", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DrucktexteLKZ", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AuslösungProStdVorgabe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuslösungProStdVorgabe", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStdVorgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LPreisKalkAufschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LPreisKalkAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkAufschlag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LPreisKalkNettoAufschlag", Global.System.Data.SqlDbType.[Float], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LPreisKalkNettoAufschlag", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' LeerzeilenInPaketen, HierarchieSummenSplitten and BilderDrucken are compared without
        ' flags.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LeerzeilenInPaketen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LeerzeilenInPaketen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HierarchieSummenSplitten", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HierarchieSummenSplitten", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BilderDrucken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BilderDrucken", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DebitorenAbgleich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original DebitorenAbgleich is compared as TinyInt, with the flag above handling
        ' NULL.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DebitorenAbgleich", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DebitorenAbgleich", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The flagless Bit comparisons from AuftBest_AD through RohstoffeKalkulieren mirror the
        ' DELETE command one for one. A change to one WHERE clause needs the same change in the
        ' other.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftBest_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftBest_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftBest_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRech_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ABRech_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ABRech_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ABRech_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EinleitendeGAEBTexte", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EinleitendeGAEBTexte", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarf_AD", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_AD", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatBedarf_ED", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatBedarf_ED", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP_A_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_A_EP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneEPGP_E_EP", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneEPGP_E_EP", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ErweiterteABRechnungsausgabe", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ErweiterteABRechnungsausgabe", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SchlussRechVorABAbzugBuchen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussRechVorABAbzugBuchen", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' RohstoffeKalkulieren's Original value is the last flagless Bit before the
        ' IDBankverbindung pair.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RohstoffeKalkulieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RohstoffeKalkulieren", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The IDBankverbindung flag lets a row whose bank reference was NULL when loaded still
        ' match the update.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Original, True, Nothing, "", "", ""))
        ' The Original IDBankverbindung is compared as Int when it is not NULL.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IDBankverbindung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDBankverbindung", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' The last WHERE parameter. Every Original_ and IsNull_ placeholder in the UPDATE text now
        ' has a parameter.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Par35aTextDruckenLohnGesamt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Par35aTextDruckenLohnGesamt", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
        ' @ID feeds only the trailing SELECT and reads the Current ID. Size 4 is the byte width of
        ' an Int. Because SET never changes ID, the Current value equals the Original one here,
        ' and the SELECT returns the row just updated for the adapter to copy into the DataRow.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
    End Sub

End Class
End Namespace
