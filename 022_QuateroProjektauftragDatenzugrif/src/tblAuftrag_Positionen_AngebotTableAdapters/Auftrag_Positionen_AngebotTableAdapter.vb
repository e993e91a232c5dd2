' Configures the SqlDataAdapter that carries rows of the table Auftrag_Positionen_Angebot to and
' from a DataTable of the same name. InitAdapter replaces _adapter, installs one table mapping
' with 128 same-name column mappings, then builds the delete, insert and update commands, each
' bound to what Me.Connection returns at that moment. All three commands reach a stored row
' through the pair AuftragNr and LfdZaehler, and use the key's Original values where a stored row
' must be found. Insert and update each end with a SELECT of the saved row, so EchterZähler and
' Zeitmarke, which neither command writes, reach the DataRow only from the database.
Option Strict Off
Option Explicit On

Namespace tblAuftrag_Positionen_AngebotTableAdapters
    
    Partial Public Class Auftrag_Positionen_AngebotTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' DebuggerNonUserCode marks the method as non-user code, so a debugger running with Just
        ''' My Code steps over it instead of into it. GeneratedCode labels it as produced by the
        ''' typed DataSet generator tool named in its arguments. Neither attribute changes what
        ''' InitAdapter does when it runs: the adapter, the mapping and the three commands come out
        ''' the same whether or not a debugger is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitAdapter()
            ' Every run creates a new SqlDataAdapter and stores it in _adapter, discarding
            ' whatever adapter, mapping or commands were set up before rather than adding to them.
            ' Until the statements below have run, the new adapter has no table mapping and no
            ' commands, so it cannot save anything before InitAdapter returns. Running InitAdapter
            ' a second time simply produces another adapter configured exactly like the first.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' A DataTableMapping links one named result set to one DataTable and lists the column
            ' names on each side. Fill uses it when it loads rows. Update uses it again when it
            ' turns each parameter's source column into a DataColumn of the row being saved.
            ' Reading and writing therefore both depend on this one object listing the right
            ' names.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' 'Table' is the name DbDataAdapter gives the first result set when Fill or Update is
            ' called with a DataSet but no source table name. Matching it here sends that default
            ' result set to Auftrag_Positionen_Angebot. A second result set would arrive as
            ' 'Table1', which no mapping covers, so its rows would land in a separate table of
            ' that name instead.
            tableMapping.SourceTable = "Table"
            ' Fill looks in the target DataSet for a DataTable with exactly this name and, under
            ' the adapter's default schema behaviour, adds one if none exists. Any table meant to
            ' receive these rows must therefore carry this name. A table under another name would
            ' stay empty while a new one was created beside it, and Update with a DataSet likewise
            ' saves only the table of this name.
            tableMapping.DataSetTable = "Auftrag_Positionen_Angebot"
            ' Each ColumnMappings.Add pairs a result-set column name with a DataColumn name. Both
            ' strings are identical for every column, so no names change. The pair still has to be
            ' edited whenever a column is renamed, together with the SQL text and the parameter
            ' source columns further down. AuftragNr is the first half of the key that every WHERE
            ' clause in this adapter compares.
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            ' LfdZaehler is the second half of that key. The delete and update statements locate
            ' the stored row by AuftragNr and LfdZaehler together, and both refresh SELECTs read a
            ' saved row back by the same pair. Changing which columns form the key therefore means
            ' changing all four statements and their parameters in step.
            tableMapping.ColumnMappings.Add("LfdZaehler", "LfdZaehler")
            tableMapping.ColumnMappings.Add("LfdNummer", "LfdNummer")
            ' EchterZähler is mapped and appears in both refresh SELECT lists, but in neither the
            ' INSERT column list nor the UPDATE SET clause. Its value in a DataRow therefore comes
            ' only from the database. After an insert, the trailing SELECT copies whatever the
            ' table stored for it into the new row, and any value assigned to it in the DataRow is
            ' never sent.
            tableMapping.ColumnMappings.Add("EchterZähler", "EchterZähler")
            tableMapping.ColumnMappings.Add("UB", "UB")
            tableMapping.ColumnMappings.Add("AUSNR", "AUSNR")
            tableMapping.ColumnMappings.Add("ZZ3", "ZZ3")
            tableMapping.ColumnMappings.Add("ZZ4", "ZZ4")
            ' Mappings carry no type information. Types come from the DataTable when rows are
            ' loaded and from each parameter's SqlDbType when they are saved; MENGE, for example,
            ' is sent as Float. The order of these Add calls need not follow the SELECT's column
            ' order either, because the adapter finds each result column's mapping by its name.
            tableMapping.ColumnMappings.Add("MENGE", "MENGE")
            tableMapping.ColumnMappings.Add("EINHEIT", "EINHEIT")
            tableMapping.ColumnMappings.Add("EP", "EP")
            tableMapping.ColumnMappings.Add("ZEITANS", "ZEITANS")
            ' EPANTEL1 to EPANTEL6 form a run of six Float columns that appears in the same order
            ' in the mapping, the INSERT list, the UPDATE SET clause and both SELECT lists. That
            ' shared order only helps reading: every layer matches by name, so moving one entry
            ' within one list while keeping its name changes nothing.
            tableMapping.ColumnMappings.Add("EPANTEL1", "EPANTEL1")
            tableMapping.ColumnMappings.Add("EPANTEL2", "EPANTEL2")
            tableMapping.ColumnMappings.Add("EPANTEL3", "EPANTEL3")
            tableMapping.ColumnMappings.Add("EPANTEL4", "EPANTEL4")
            tableMapping.ColumnMappings.Add("EPANTEL5", "EPANTEL5")
            tableMapping.ColumnMappings.Add("EPANTEL6", "EPANTEL6")
            ' GP is stored exactly as the DataRow holds it. No statement in this adapter computes
            ' it from MENGE, EP or any other column, and the same goes for every amount in the
            ' table. Whatever the row carries when Update runs is what the table receives, so
            ' columns agree with each other only if the DataRow already holds agreeing values.
            tableMapping.ColumnMappings.Add("GP", "GP")
            ' Kurz1 to Kurz9 are nine separate VarChar columns, each bound with size 70 by the
            ' update command. Adding a tenth would take a mapping here, a column and a value in
            ' the INSERT, a SET term in the UPDATE, an entry in both SELECT lists, and one
            ' parameter in each of the insert and update commands.
            tableMapping.ColumnMappings.Add("Kurz1", "Kurz1")
            tableMapping.ColumnMappings.Add("Kurz2", "Kurz2")
            tableMapping.ColumnMappings.Add("Kurz3", "Kurz3")
            tableMapping.ColumnMappings.Add("Kurz4", "Kurz4")
            tableMapping.ColumnMappings.Add("Kurz5", "Kurz5")
            tableMapping.ColumnMappings.Add("Kurz6", "Kurz6")
            tableMapping.ColumnMappings.Add("Kurz7", "Kurz7")
            tableMapping.ColumnMappings.Add("Kurz8", "Kurz8")
            tableMapping.ColumnMappings.Add("Kurz9", "Kurz9")
            tableMapping.ColumnMappings.Add("POSART1", "POSART1")
            tableMapping.ColumnMappings.Add("POSART2", "POSART2")
            ' Fill does not drop a result column that has no entry in this list: under the
            ' adapter's default MissingMappingAction it passes through under its own name. Because
            ' every entry maps a name to itself, the list would only start to matter for loading
            ' if a DataColumn were given a name different from its table column.
            tableMapping.ColumnMappings.Add("Gruppe", "Gruppe")
            tableMapping.ColumnMappings.Add("LVGRART", "LVGRART")
            tableMapping.ColumnMappings.Add("KENNWORT", "KENNWORT")
            tableMapping.ColumnMappings.Add("AUFABDM", "AUFABDM")
            tableMapping.ColumnMappings.Add("PAUSCH", "PAUSCH")
            tableMapping.ColumnMappings.Add("Posi", "Posi")
            tableMapping.ColumnMappings.Add("STLNR", "STLNR")
            tableMapping.ColumnMappings.Add("VN", "VN")
            ' KNR1 to KNR9 are another numbered run of VarChar columns. On the update side each of
            ' their parameters declares size 2, so a three-character value in one of them is sent
            ' as its first two characters when a modified row is saved. The refresh SELECT then
            ' hands that two-character value back to the row.
            tableMapping.ColumnMappings.Add("KNR1", "KNR1")
            tableMapping.ColumnMappings.Add("KNR2", "KNR2")
            tableMapping.ColumnMappings.Add("KNR3", "KNR3")
            tableMapping.ColumnMappings.Add("KNR4", "KNR4")
            tableMapping.ColumnMappings.Add("KNR5", "KNR5")
            tableMapping.ColumnMappings.Add("KNR6", "KNR6")
            tableMapping.ColumnMappings.Add("KNR7", "KNR7")
            tableMapping.ColumnMappings.Add("KNR8", "KNR8")
            tableMapping.ColumnMappings.Add("KNR9", "KNR9")
            tableMapping.ColumnMappings.Add("POSTYP", "POSTYP")
            tableMapping.ColumnMappings.Add("POSSTAT", "POSSTAT")
            tableMapping.ColumnMappings.Add("EPAUFGL", "EPAUFGL")
            tableMapping.ColumnMappings.Add("ZUSCHLAG", "ZUSCHLAG")
            tableMapping.ColumnMappings.Add("WIEVOR", "WIEVOR")
            tableMapping.ColumnMappings.Add("KZFRMENG", "KZFRMENG")
            tableMapping.ColumnMappings.Add("MA", "MA")
            tableMapping.ColumnMappings.Add("NACHTRKZ", "NACHTRKZ")
            tableMapping.ColumnMappings.Add("TA", "TA")
            tableMapping.ColumnMappings.Add("TB", "TB")
            tableMapping.ColumnMappings.Add("TEXTSYST", "TEXTSYST")
            tableMapping.ColumnMappings.Add("AUFABFAK", "AUFABFAK")
            tableMapping.ColumnMappings.Add("AuftragsBearbeitungFelder", "AuftragsBearbeitungFelder")
            tableMapping.ColumnMappings.Add("HKZ", "HKZ")
            tableMapping.ColumnMappings.Add("LohnMinuten", "LohnMinuten")
            tableMapping.ColumnMappings.Add("PreisProLohnMinute", "PreisProLohnMinute")
            tableMapping.ColumnMappings.Add("PreisProStdDurchschnitt", "PreisProStdDurchschnitt")
            tableMapping.ColumnMappings.Add("Gemeinkosten", "Gemeinkosten")
            tableMapping.ColumnMappings.Add("LohngebKosten", "LohngebKosten")
            tableMapping.ColumnMappings.Add("ArtikelNummer", "ArtikelNummer")
            tableMapping.ColumnMappings.Add("BestellNummer", "BestellNummer")
            tableMapping.ColumnMappings.Add("MATCHCODE", "MATCHCODE")
            tableMapping.ColumnMappings.Add("Suchwort", "Suchwort")
            tableMapping.ColumnMappings.Add("MengeAufmass", "MengeAufmass")
            ' VonAufmassBlätter contains the non-ASCII letter ä, as do EchterZähler and
            ' AuslösungProStd. The strings here, the names in the SQL and the parameter names must
            ' all spell it the same way, character for character. SQL Server accepts such letters
            ' in identifiers and VB strings hold them as ordinary Unicode characters, so no
            ' escaping is involved.
            tableMapping.ColumnMappings.Add("VonAufmassBlätter", "VonAufmassBlätter")
            tableMapping.ColumnMappings.Add("MengeLieferschein", "MengeLieferschein")
            tableMapping.ColumnMappings.Add("VonLieferschein", "VonLieferschein")
            tableMapping.ColumnMappings.Add("DataNorm", "DataNorm")
            tableMapping.ColumnMappings.Add("Multi", "Multi")
            tableMapping.ColumnMappings.Add("StundenBetrag", "StundenBetrag")
            tableMapping.ColumnMappings.Add("StundenAnzahl", "StundenAnzahl")
            tableMapping.ColumnMappings.Add("ProzentZuAbschlag", "ProzentZuAbschlag")
            ' Langtext is the one column bound as SqlDbType.Text rather than VarChar. The insert
            ' gives its parameter size 0, so the string is sized from its actual length and sent
            ' whole, however long it is. The update command declares its own, separate size for
            ' it.
            tableMapping.ColumnMappings.Add("Langtext", "Langtext")
            tableMapping.ColumnMappings.Add("ArtikelAuswahl", "ArtikelAuswahl")
            ' Rows loaded through this mapping arrive with RowState Unchanged, because Fill
            ' accepts them by default. Their loaded values then form the Original version that the
            ' delete and update commands use to find them. A row edited after loading therefore
            ' still carries, in Original, the key under which it is stored.
            tableMapping.ColumnMappings.Add("ZeilenTyp", "ZeilenTyp")
            tableMapping.ColumnMappings.Add("VonLfdNr", "VonLfdNr")
            tableMapping.ColumnMappings.Add("BisLfdNr", "BisLfdNr")
            tableMapping.ColumnMappings.Add("PaketPreis", "PaketPreis")
            tableMapping.ColumnMappings.Add("PaketPreisMat", "PaketPreisMat")
            tableMapping.ColumnMappings.Add("PaketPreisLohn", "PaketPreisLohn")
            tableMapping.ColumnMappings.Add("PaketMenge", "PaketMenge")
            tableMapping.ColumnMappings.Add("In_Auftrag_Positionen_gemovt", "In_Auftrag_Positionen_gemovt")
            tableMapping.ColumnMappings.Add("ZuschlagAufLohnMatBeides", "ZuschlagAufLohnMatBeides")
            tableMapping.ColumnMappings.Add("PreisInfoArt", "PreisInfoArt")
            tableMapping.ColumnMappings.Add("PreisInfoPreis", "PreisInfoPreis")
            ' VonLfdZaehler and BisLfdZaehler are Int columns that sit beside the LfdZaehler key,
            ' as VonLfdNr and BisLfdNr sit beside LfdNummer. The commands write them as plain
            ' values taken from the DataRow and never compare them with the keys of other rows, so
            ' this adapter does not check whether they agree with existing rows.
            tableMapping.ColumnMappings.Add("VonLfdZaehler", "VonLfdZaehler")
            tableMapping.ColumnMappings.Add("BisLfdZaehler", "BisLfdZaehler")
            tableMapping.ColumnMappings.Add("Kennung", "Kennung")
            tableMapping.ColumnMappings.Add("ZuschlagNormAltEvtlKennung", "ZuschlagNormAltEvtlKennung")
            tableMapping.ColumnMappings.Add("KennungString", "KennungString")
            tableMapping.ColumnMappings.Add("KURZAN", "KURZAN")
            tableMapping.ColumnMappings.Add("OZ28", "OZ28")
            tableMapping.ColumnMappings.Add("GaebEP", "GaebEP")
            tableMapping.ColumnMappings.Add("GaebGB", "GaebGB")
            tableMapping.ColumnMappings.Add("Zu_Material", "Zu_Material")
            tableMapping.ColumnMappings.Add("Zu_Lohn", "Zu_Lohn")
            tableMapping.ColumnMappings.Add("OZ", "OZ")
            tableMapping.ColumnMappings.Add("Zu_Fremd", "Zu_Fremd")
            tableMapping.ColumnMappings.Add("ZuschlagGruppe", "ZuschlagGruppe")
            tableMapping.ColumnMappings.Add("AuslösungProStd", "AuslösungProStd")
            tableMapping.ColumnMappings.Add("KalkIstOK", "KalkIstOK")
            tableMapping.ColumnMappings.Add("Ausblenden", "Ausblenden")
            tableMapping.ColumnMappings.Add("ChildsClosed", "ChildsClosed")
            tableMapping.ColumnMappings.Add("ZugangLagerGebucht", "ZugangLagerGebucht")
            tableMapping.ColumnMappings.Add("AbgangLagerGebucht", "AbgangLagerGebucht")
            tableMapping.ColumnMappings.Add("GAEB_FrMenge", "GAEB_FrMenge")
            tableMapping.ColumnMappings.Add("HatUnterPos", "HatUnterPos")
            tableMapping.ColumnMappings.Add("LohnMinutenEigen", "LohnMinutenEigen")
            tableMapping.ColumnMappings.Add("LohnMinutenFremd", "LohnMinutenFremd")
            tableMapping.ColumnMappings.Add("MinutenWahl", "MinutenWahl")
            tableMapping.ColumnMappings.Add("Zu_Lohn_EK", "Zu_Lohn_EK")
            tableMapping.ColumnMappings.Add("Zu_Material_EK", "Zu_Material_EK")
            tableMapping.ColumnMappings.Add("Zu_Fremd_EK", "Zu_Fremd_EK")
            tableMapping.ColumnMappings.Add("LfdNrTmp", "LfdNrTmp")
            tableMapping.ColumnMappings.Add("TmpFormatZahl", "TmpFormatZahl")
            tableMapping.ColumnMappings.Add("LieferMontierenText", "LieferMontierenText")
            ' Zeitmarke, like EchterZähler, is read by both refresh SELECTs and written by neither
            ' statement. A value assigned to it in a DataRow is never sent, and after a successful
            ' insert or update the stored value from the database replaces it in the row.
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("Para35Anteil", "Para35Anteil")
            tableMapping.ColumnMappings.Add("KalkManuellNichtOk", "KalkManuellNichtOk")
            tableMapping.ColumnMappings.Add("BruttoPreis", "BruttoPreis")
            ' MWSTID closes the list of 128 column mappings. The INSERT and UPDATE each write 126
            ' of these columns, every one except EchterZähler and Zeitmarke, which is why each of
            ' those commands carries 126 current-value parameters.
            tableMapping.ColumnMappings.Add("MWSTID", "MWSTID")
            ' The mapping is attached before any command is built, but that order does not matter.
            ' TableMappings is consulted only when Fill or Update runs, and by then InitAdapter
            ' has finished assigning all three commands.
            Me._adapter.TableMappings.Add(tableMapping)
            ' Update runs the DeleteCommand once for every DataRow whose RowState is Deleted,
            ' after copying that row's values into the parameters. It walks the rows in table
            ' order and picks this command, the insert or the update according to each row's
            ' state, so a save with mixed changes interleaves the three commands row by row. With
            ' the default UpdateBatchSize of 1, each row is its own round trip to SQL Server.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' The command is bound to whatever Me.Connection returns at this moment. A command
            ' without a connection throws InvalidOperationException when executed, so each of the
            ' three commands needs this assignment. If the connection is closed when Update
            ' starts, DbDataAdapter.Update opens it for the save and closes it again; an already
            ' open connection stays open.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' The stored row is found only by the two key columns, through the @Original_
            ' parameters, so the key the row had when it was loaded or last accepted decides which
            ' row goes. Example: a row loaded with AuftragNr 'X12' and LfdZaehler 5, edited to
            ' LfdZaehler 6 and then deleted, runs WHERE AuftragNr = 'X12' AND LfdZaehler = 5.
            ' Other columns are not compared, so their stored values never block the delete. If no
            ' row matches, zero rows are affected and Update raises DBConcurrencyException for
            ' that row.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Auftrag_Positionen_Angebot] WHERE (([AuftragNr] = @Original_Auftrag"& _ 
                "Nr) AND ([LfdZaehler] = @Original_LfdZaehler))"
            ' CommandType.Text sends CommandText to SQL Server as a SQL batch instead of treating
            ' it as a stored procedure name. Text is already the default for a new SqlCommand, so
            ' this assignment records the choice rather than changing it. The same holds for the
            ' insert and update commands.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' The thirteen constructor arguments are, in order: name, SqlDbType, size, direction,
            ' precision, scale, source column, source version, source-column null mapping, value
            ' and three XML schema collection names. Here size 0 lets the size follow each value.
            ' AuftragNr together with Original tells the adapter which row value to copy in. The
            ' three empty strings do not apply to a VarChar parameter.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' A Deleted DataRow has no Current version, so both delete parameters must read
            ' Original values; asking for Current would fail. The name @Original_LfdZaehler must
            ' equal the marker in the DELETE text, because SqlClient binds parameters by name. A
            ' parameter left out or misspelled leaves the marker undeclared, and SQL Server
            ' rejects the batch with a must-declare-the-scalar-variable error.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The InsertCommand runs for every DataRow whose RowState is Added. Such a row has
            ' only a Current version, which is why all its parameters read DataRowVersion.Current.
            ' After a successful run the adapter accepts the row by default, turning it Unchanged
            ' so that a later Update does not insert it a second time.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The INSERT names 126 columns, every mapped column except EchterZähler and Zeitmarke,
            ' and pairs each [name] with the @name at the same place in VALUES. After the
            ' semicolon and the CR LF built from ChrW(13) and ChrW(10), a SELECT in the same batch
            ' reads the new row back by @AuftragNr and @LfdZaehler. Because a command's
            ' UpdatedRowSource defaults to Both, the adapter copies that first returned row into
            ' the DataRow, which is how the two unwritten columns get their database values.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Auftrag_Positionen_Angebot] ([AuftragNr], [LfdZaehler], [LfdNummer],"& _ 
                " [UB], [AUSNR], [ZZ3], [ZZ4], [MENGE], [EINHEIT], [EP], [ZEITANS], [EPANTEL1], ["& _ 
                "EPANTEL2], [EPANTEL3], [EPANTEL4], [EPANTEL5], [EPANTEL6], [GP], [Kurz1], [Kurz2]"& _ 
                ", [Kurz3], [Kurz4], [Kurz5], [Kurz6], [Kurz7], [Kurz8], [Kurz9], [POSART1], [POS"& _ 
                "ART2], [Gruppe], [LVGRART], [KENNWORT], [AUFABDM], [PAUSCH], [Posi], [STLNR], [V"& _ 
                "N], [KNR1], [KNR2], [KNR3], [KNR4], [KNR5], [KNR6], [KNR7], [KNR8], [KNR9], [POS"& _ 
                "TYP], [POSSTAT], [EPAUFGL], [ZUSCHLAG], [WIEVOR], [KZFRMENG], [MA], [NACHTRKZ], "& _ 
                "[TA], [TB], [TEXTSYST], [AUFABFAK], [AuftragsBearbeitungFelder], [HKZ], [LohnMin"& _ 
                "uten], [PreisProLohnMinute], [PreisProStdDurchschnitt], [Gemeinkosten], [Lohngeb"& _ 
                "Kosten], [ArtikelNummer], [BestellNummer], [MATCHCODE], [Suchwort], [MengeAufmas"& _ 
                "s], [VonAufmassBlätter], [MengeLieferschein], [VonLieferschein], [DataNorm], [Mu"& _ 
                "lti], [StundenBetrag], [StundenAnzahl], [ProzentZuAbschlag], [Langtext], [Artike"& _ 
                "lAuswahl], [ZeilenTyp], [VonLfdNr], [BisLfdNr], [PaketPreis], [PaketPreisMat], ["& _ 
                "PaketPreisLohn], [PaketMenge], [In_Auftrag_Positionen_gemovt], [ZuschlagAufLohnM"& _ 
                "atBeides], [PreisInfoArt], [PreisInfoPreis], [VonLfdZaehler], [BisLfdZaehler], [K"& _ 
                "ennung], [ZuschlagNormAltEvtlKennung], [KennungString], [KURZAN], [OZ28], [GaebE"& _ 
                "P], [GaebGB], [Zu_Material], [Zu_Lohn], [OZ], [Zu_Fremd], [ZuschlagGruppe], [Ausl"& _ 
                "ösungProStd], [KalkIstOK], [Ausblenden], [ChildsClosed], [ZugangLagerGebucht], [A"& _ 
                "bgangLagerGebucht], [GAEB_FrMenge], [HatUnterPos], [LohnMinutenEigen], [LohnMinut"& _ 
                "enFremd], [MinutenWahl], [Zu_Lohn_EK], [Zu_Material_EK], [Zu_Fremd_EK], [LfdNrTm"& _ 
                "p], [TmpFormatZahl], [LieferMontierenText], [Para35Anteil], [KalkManuellNichtOk]"& _ 
                ", [BruttoPreis], [MWSTID]) VALUES (@AuftragNr, @LfdZaehler, @LfdNummer, @UB, @AU"& _ 
                "SNR, @ZZ3, @ZZ4, @MENGE, @EINHEIT, @EP, @ZEITANS, @EPANTEL1, @EPANTEL2, @EPANTEL"& _ 
                "3, @EPANTEL4, @EPANTEL5, @EPANTEL6, @GP, @Kurz1, @Kurz2, @Kurz3, @Kurz4, @Kurz5, "& _ 
                "@Kurz6, @Kurz7, @Kurz8, @Kurz9, @POSART1, @POSART2, @Gruppe, @LVGRART, @KENNWORT,"& _ 
                " @AUFABDM, @PAUSCH, @Posi, @STLNR, @VN, @KNR1, @KNR2, @KNR3, @KNR4, @KNR5, @KNR6"& _ 
                ", @KNR7, @KNR8, @KNR9, @POSTYP, @POSSTAT, @EPAUFGL, @ZUSCHLAG, @WIEVOR, @KZFRMEN"& _ 
                "G, @MA, @NACHTRKZ, @TA, @TB, @TEXTSYST, @AUFABFAK, @AuftragsBearbeitungFelder, @"& _ 
                "HKZ, @LohnMinuten, @PreisProLohnMinute, @PreisProStdDurchschnitt, @Gemeinkosten,"& _ 
                " @LohngebKosten, @ArtikelNummer, @BestellNummer, @MATCHCODE, @Suchwort, @MengeAu"& _ 
                "fmass, @VonAufmassBlätter, @MengeLieferschein, @VonLieferschein, @DataNorm, @Mul"& _ 
                "ti, @StundenBetrag, @StundenAnzahl, @ProzentZuAbschlag, @Langtext, @ArtikelAuswa"& _ 
                "hl, @ZeilenTyp, @VonLfdNr, @BisLfdNr, @PaketPreis, @PaketPreisMat, @PaketPreisLoh"& _ 
                "n, @PaketMenge, @In_Auftrag_Positionen_gemovt, @ZuschlagAufLohnMatBeides, @PreisI"& _ 
                "nfoArt, @PreisInfoPreis, @VonLfdZaehler, @BisLfdZaehler, @Kennung, @ZuschlagNormA"& _ 
                "ltEvtlKennung, @KennungString, @KURZAN, @OZ28, @GaebEP, @GaebGB, @Zu_Material, @"& _ 
                "Zu_Lohn, @OZ, @Zu_Fremd, @ZuschlagGruppe, @AuslösungProStd, @KalkIstOK, @Ausblend"& _ 
                "en, @ChildsClosed, @ZugangLagerGebucht, @AbgangLagerGebucht, @GAEB_FrMenge, @Hat"& _ 
                "UnterPos, @LohnMinutenEigen, @LohnMinutenFremd, @MinutenWahl, @Zu_Lohn_EK, @Zu_M"& _ 
                "aterial_EK, @Zu_Fremd_EK, @LfdNrTmp, @TmpFormatZahl, @LieferMontierenText, @Para"& _ 
                "35Anteil, @KalkManuellNichtOk, @BruttoPreis, @MWSTID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, LfdZae"& _ 
                "hler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS,"& _ 
                " EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Ku"& _ 
                "rz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART,"& _ 
                " KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, "& _ 
                "KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHT"& _ 
                "RKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, Pre"& _ 
                "isProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, LohngebKosten, ArtikelNum"& _ 
                "mer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLi"& _ 
                "eferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, Proze"& _ 
                "ntZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis"& _ 
                ", PaketPreisMat, PaketPreisLohn, PaketMenge, In_Auftrag_Positionen_gemovt, Zuschl"& _ 
                "agAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, K"& _ 
                "ennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, "& _ 
                "Zu_Material, Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, A"& _ 
                "usblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, Ha"& _ 
                "tUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Materi"& _ 
                "al_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para"& _ 
                "35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID FROM Auftrag_Positionen_Angebot"& _ 
                " WHERE (AuftragNr = @AuftragNr) AND (LfdZaehler = @LfdZaehler)"
            ' Both statements travel as one batch in a single round trip. If the INSERT fails,
            ' SqlClient raises a SqlException and the row is not refreshed. Update stops at that
            ' row unless ContinueUpdateOnError is set, in which case the error is stored on the
            ' row and the remaining rows are still tried. Rows written before the failure stay
            ' written, since none of these commands is given a transaction here.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Example: for a new row with AuftragNr 'X12', this parameter is filled from the row's
            ' Current value 'X12'. Its size 0 lets SqlClient size the VarChar from the actual
            ' string, three characters here, so the insert side never shortens a value. A string
            ' longer than the column allows is left for SQL Server to accept or reject.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' LfdZaehler is in the INSERT list, so each new row must already carry its value when
            ' Update runs; this statement does not have the database assign it. The trailing
            ' SELECT uses the same @LfdZaehler to find the row it reads back, so the value written
            ' and the value searched for are always identical.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' LfdNummer is a VarChar value distinct from the Int LfdZaehler. It is written here
            ' and set by the update, but no WHERE clause uses it, so changing it on a row never
            ' affects which stored row a save reaches.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UB", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUSNR", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AUSNR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZZ3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZZ3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZZ4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZZ4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' SqlDbType.Float is SQL Server float, a double-precision value that corresponds to a
            ' .NET Double. A quantity such as 2.5 round-trips exactly, while a decimal fraction
            ' such as 0.1 is kept in binary floating point like any Double. The same holds for
            ' every Float parameter in both commands.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MENGE", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MENGE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EINHEIT", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EINHEIT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Every parameter in this adapter has Direction Input, so values travel only from the
            ' DataRow to SQL Server; none is Output or ReturnValue. The refresh SELECT at the end
            ' of the batch is therefore the only way values from the database come back into the
            ' row. A value such as EP reaches the row again only through that SELECT.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZEITANS", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZEITANS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL1", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL2", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL3", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL4", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL5", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL6", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Precision and scale are given as 0 for every parameter. They only matter for
            ' Decimal, and no parameter here is Decimal. For Float values such as GP, the full
            ' double-precision value is sent, with no rounding to a set number of decimal places.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz5", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz6", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz7", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz8", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz9", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSART1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "POSART1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSART2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "POSART2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LVGRART", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LVGRART", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KENNWORT", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KENNWORT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The Nothing passed as the value argument is only a starting value. Before each
            ' execution the adapter copies the row's value from the source column into Value, so
            ' for AUFABDM, as for every parameter, SQL Server receives the DataRow's value. A
            ' DBNull there is sent as NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUFABDM", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AUFABDM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PAUSCH", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PAUSCH", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Posi", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Posi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@STLNR", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "STLNR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR3", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR4", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR5", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR6", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR7", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR8", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR9", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSTYP", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "POSTYP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSSTAT", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "POSSTAT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Bit parameters carry a Boolean: True is sent as 1, False as 0, and a DBNull in the
            ' row as NULL. EPAUFGL is the first of the Bit columns; MA, VonAufmassBlätter,
            ' VonLieferschein and several flags further down are bound the same way.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPAUFGL", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EPAUFGL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZUSCHLAG", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZUSCHLAG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WIEVOR", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "WIEVOR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KZFRMENG", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KZFRMENG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MA", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TA", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TB", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TEXTSYST", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TEXTSYST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Current means the latest value. If a row is added and then edited several times
            ' before Update, only the final AUFABFAK value is inserted, and the intermediate
            ' values are never sent. Rolling an unsaved Added row back with RejectChanges removes
            ' it from the table, so nothing is inserted for it.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUFABFAK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AUFABFAK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragsBearbeitungFelder", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragsBearbeitungFelder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The false argument before Nothing is SourceColumnNullMapping. It is true only for
            ' extra parameters that tell a WHERE clause whether an original value was null. These
            ' commands have no such parameters, because their WHERE clauses compare only the two
            ' key columns, so every parameter sets it to false.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProLohnMinute", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisProLohnMinute", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProStdDurchschnitt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisProStdDurchschnitt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebKosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MATCHCODE", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MATCHCODE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchwort", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchwort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAufmass", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAufmass", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The parameter name keeps the ä of its column, and SqlClient matches
            ' @VonAufmassBlätter against the marker in the INSERT text exactly. The source column
            ' string must likewise equal the mapped DataColumn name, or the adapter cannot find
            ' the row value to copy in.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonAufmassBlätter", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonAufmassBlätter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeLieferschein", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeLieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLieferschein", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataNorm", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataNorm", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Multi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenAnzahl", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenAnzahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' SqlDbType.Text is SQL Server's older large text type. With size 0, SqlClient sizes
            ' the parameter from the string, so a Langtext of any length is sent in full, and a
            ' DBNull leaves the column NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.[Text], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' SmallInt holds a 16-bit integer from −32,768 to 32,767, matching a .NET Short.
            ' ArtikelAuswahl and ZeilenTyp, and below them ZuschlagAufLohnMatBeides, Kennung and
            ' ZuschlagNormAltEvtlKennung, are the SmallInt columns. A row value outside that range
            ' cannot be stored in them.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelAuswahl", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelAuswahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZeilenTyp", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZeilenTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BisLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreisMat", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreisMat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreisLohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreisLohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@In_Auftrag_Positionen_gemovt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "In_Auftrag_Positionen_gemovt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagAufLohnMatBeides", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagAufLohnMatBeides", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisInfoArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisInfoArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisInfoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisInfoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Int parameters carry a 32-bit integer from −2,147,483,648 to 2,147,483,647. Besides
            ' the key column LfdZaehler, the Int columns written by both commands are
            ' VonLfdZaehler, BisLfdZaehler, LfdNrTmp and TmpFormatZahl, and none of these four
            ' plays any part in locating a row.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdZaehler", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BisLfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagNormAltEvtlKennung", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagNormAltEvtlKennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KennungString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KURZAN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KURZAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ28", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ28", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GaebEP", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GaebEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GaebGB", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GaebGB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Fremd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Fremd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The INSERT column list wraps every name in square brackets, while the UPDATE writes
            ' the same names bare. SQL Server accepts both forms for names such as
            ' AuslösungProStd, because letters like ö and underscores are allowed in plain
            ' identifiers.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkIstOK", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkIstOK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausblenden", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausblenden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsClosed", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZugangLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugangLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbgangLagerGebucht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbgangLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GAEB_FrMenge", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GAEB_FrMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HatUnterPos", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenEigen", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenEigen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenFremd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenFremd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinutenWahl", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinutenWahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Lohn_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Lohn_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Material_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Material_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Fremd_EK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Fremd_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrTmp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrTmp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TmpFormatZahl", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TmpFormatZahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferMontierenText", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferMontierenText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' TinyInt holds an unsigned byte from 0 to 255, matching a .NET Byte.
            ' KalkManuellNichtOk and MWSTID are the two TinyInt columns. A value such as 256 or −1
            ' is outside that range and cannot be stored in them.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkManuellNichtOk", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkManuellNichtOk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BruttoPreis", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BruttoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' MWSTID is the last of 126 insert parameters, one for each column in the INSERT list.
            ' The count and the names must agree with that list, but the order in which parameters
            ' are added does not have to, since SqlClient binds them by name.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTID", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The UpdateCommand runs for every DataRow whose RowState is Modified. Unchanged rows
            ' are skipped, so a row that was edited and then rolled back with RejectChanges sends
            ' nothing. If the table holds no Added, Modified or Deleted rows, Update runs none of
            ' the three commands and returns 0. Around each command the adapter raises RowUpdating
            ' and RowUpdated, the points where per-row handling can be attached.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Each command keeps the connection it is given here. The UpdateCommand reads
            ' Me.Connection afresh instead of borrowing the insert command's connection. The three
            ' commands therefore share one connection object only if Me.Connection returns the
            ' same object on each of its three reads.
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The UPDATE sets all 126 written columns, the key columns AuftragNr and LfdZaehler
            ' included, from Current values, and finds the stored row by the Original key.
            ' Example: a row loaded as AuftragNr 'X12', LfdZaehler 5 and edited to LfdZaehler 6
            ' runs SET LfdZaehler = 6 … WHERE AuftragNr = 'X12' AND LfdZaehler = 5. The trailing
            ' SELECT then reads back LfdZaehler 6, because it filters on the Current parameters.
            ' Non-key columns are not compared, so their stored values are replaced by the row's
            ' values, whatever they were.
            Me._adapter.UpdateCommand.CommandText = "UPDATE       Auftrag_Positionen_Angebot"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SET                AuftragNr" & _ 
                " = @AuftragNr, LfdZaehler = @LfdZaehler, LfdNummer = @LfdNummer, UB = @UB, AUSNR"& _ 
                " = @AUSNR, ZZ3 = @ZZ3, ZZ4 = @ZZ4, MENGE = @MENGE, EINHEIT = @EINHEIT, EP = @EP,"& _ 
                " "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         ZEITANS = @ZEITANS, EPANTEL1 = @EPANTEL1, EPANTEL2 = "& _ 
                "@EPANTEL2, EPANTEL3 = @EPANTEL3, EPANTEL4 = @EPANTEL4, EPANTEL5 = @EPANTEL5, EPAN"& _ 
                "TEL6 = @EPANTEL6, GP = @GP, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Kurz1 = @Kurz1, Kurz2 = @Kurz2, K"& _ 
                "urz3 = @Kurz3, Kurz4 = @Kurz4, Kurz5 = @Kurz5, Kurz6 = @Kurz6, Kurz7 = @Kurz7, Kur"& _ 
                "z8 = @Kurz8, Kurz9 = @Kurz9, POSART1 = @POSART1, POSART2 = @POSART2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      "& _ 
                "   Gruppe = @Gruppe, LVGRART = @LVGRART, KENNWORT = @KENNWORT, AUFABDM = @AUFABDM, "& _ 
                "PAUSCH = @PAUSCH, Posi = @Posi, STLNR = @STLNR, VN = @VN, KNR1 = @KNR1, KNR2 = @K"& _ 
                "NR2, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         KNR3 = @KNR3, KNR4 = @KNR4, KNR5 = @KNR5, KNR6 = @KNR6, "& _ 
                "KNR7 = @KNR7, KNR8 = @KNR8, KNR9 = @KNR9, POSTYP = @POSTYP, POSSTAT = @POSSTAT, E"& _ 
                "PAUFGL = @EPAUFGL, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         ZUSCHLAG = @ZUSCHLAG, WIEVOR = @WIEVOR, KZFRMENG "& _ 
                "= @KZFRMENG, MA = @MA, NACHTRKZ = @NACHTRKZ, TA = @TA, TB = @TB, TEXTSYST = @TEXT"& _ 
                "SYST, AUFABFAK = @AUFABFAK, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         AuftragsBearbeitungFelder = @A"& _ 
                "uftragsBearbeitungFelder, HKZ = @HKZ, LohnMinuten = @LohnMinuten, PreisProLohnMin"& _ 
                "ute = @PreisProLohnMinute, PreisProStdDurchschnitt = @PreisProStdDurchschnitt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"       "& _ 
                "                  Gemeinkosten = @Gemeinkosten, LohngebKosten = @LohngebKosten, A"& _ 
                "rtikelNummer = @ArtikelNummer, BestellNummer = @BestellNummer, MATCHCODE = @MATC"& _ 
                "HCODE, Suchwort = @Suchwort, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         MengeAufmass = @MengeAufmass, "& _ 
                "VonAufmassBlätter = @VonAufmassBlätter, MengeLieferschein = @MengeLieferschein, V"& _ 
                "onLieferschein = @VonLieferschein, DataNorm = @DataNorm, Multi = @Multi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"       "& _ 
                "                  StundenBetrag = @StundenBetrag, StundenAnzahl = @StundenAnzahl, P"& _ 
                "rozentZuAbschlag = @ProzentZuAbschlag, Langtext = @Langtext, ArtikelAuswahl = @Ar"& _ 
                "tikelAuswahl, ZeilenTyp = @ZeilenTyp, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         VonLfdNr = @VonLfdNr, BisLfdNr"& _ 
                " = @BisLfdNr, PaketPreis = @PaketPreis, PaketPreisMat = @PaketPreisMat, PaketPreis"& _ 
                "Lohn = @PaketPreisLohn, PaketMenge = @PaketMenge, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"       "& _ 
                "                  In_Auftrag_Positionen_gemovt = @In_Auftrag_Positionen_gemovt, Zu"& _ 
                "schlagAufLohnMatBeides = @ZuschlagAufLohnMatBeides, PreisInfoArt = @PreisInfoArt,"& _ 
                " PreisInfoPreis = @PreisInfoPreis, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         VonLfdZaehler = @VonLfdZaehler, B"& _ 
                "isLfdZaehler = @BisLfdZaehler, Kennung = @Kennung, ZuschlagNormAltEvtlKennung = @"& _ 
                "ZuschlagNormAltEvtlKennung, KennungString = @KennungString, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         KURZAN ="& _ 
                " @KURZAN, OZ28 = @OZ28, GaebEP = @GaebEP, GaebGB = @GaebGB, Zu_Material = @Zu_Mat"& _ 
                "erial, Zu_Lohn = @Zu_Lohn, OZ = @OZ, Zu_Fremd = @Zu_Fremd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         ZuschlagG"& _ 
                "ruppe = @ZuschlagGruppe, AuslösungProStd = @AuslösungProStd, KalkIstOK = @KalkIs"& _ 
                "tOK, Ausblenden = @Ausblenden, ChildsClosed = @ChildsClosed, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         Zu"& _ 
                "gangLagerGebucht = @ZugangLagerGebucht, AbgangLagerGebucht = @AbgangLagerGebucht,"& _ 
                " GAEB_FrMenge = @GAEB_FrMenge, HatUnterPos = @HatUnterPos, LohnMinutenEigen = @Lo"& _ 
                "hnMinutenEigen, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         LohnMinutenFremd = @LohnMinutenFremd, MinutenWahl = @MinutenW"& _ 
                "ahl, Zu_Lohn_EK = @Zu_Lohn_EK, Zu_Material_EK = @Zu_Material_EK, Zu_Fremd_EK = @Z"& _ 
                "u_Fremd_EK, LfdNrTmp = @LfdNrTmp, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         TmpFormatZahl = @TmpFormatZahl, L"& _ 
                "ieferMontierenText = @LieferMontierenText, Para35Anteil = @Para35Anteil, KalkMan"& _ 
                "uellNichtOk = @KalkManuellNichtOk, BruttoPreis = @BruttoPreis, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         MWST"& _ 
                "ID = @MWSTID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @Original_AuftragNr) AND (LfdZaehler = "& _ 
                "@Original_LfdZaehler);  "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, LfdZaehler, LfdNummer, EchterZähle"& _ 
                "r, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3,"& _ 
                " EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz"& _ 
                "7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Po"& _ 
                "si, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSS"& _ 
                "TAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFA"& _ 
                "K, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDu"& _ 
                "rchschnitt, Gemeinkosten, LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE"& _ 
                ", Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, "& _ 
                "DataNorm, Multi, StundenBetrag, StundenAnzahl, ProzentZuAbschlag, Langtext, Artik"& _ 
                "elAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh"& _ 
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfoA"& _ 
                "rt, PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKen"& _ 
                "nung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, Zu_F"& _ 
                "remd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp,"& _ 
                " TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk,"& _ 
                " BruttoPreis, MWSTID FROM Auftrag_Positionen_Angebot WHERE (AuftragNr = @Auftrag"& _ 
                "Nr) AND (LfdZaehler = @LfdZaehler)"
            ' The CR LF pairs and runs of spaces inside the UPDATE text only lay the SQL out for
            ' reading; SQL Server treats them as whitespace, and the semicolon ends the UPDATE.
            ' The SELECT that follows lists the same 128 columns in the same order as the one
            ' after the insert. Its row is copied into the DataRow the same way, which refreshes
            ' EchterZähler and Zeitmarke for modified rows too.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' Unlike the insert, the update parameters declare sizes. For VarChar, Size caps how
            ' many characters are sent. AuftragNr allows 10, so a 12-character value in the row
            ' would reach SQL Server as its first 10 characters, both in the SET clause and in the
            ' refresh SELECT's filter, which then looks for the shortened key.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' For fixed-length types such as Int, SqlClient ignores Size. The numbers given only
            ' repeat the byte widths of the SQL types: 4 for Int, 8 for Float, 2 for SmallInt, and
            ' 1 for Bit and TinyInt, as the parameters below show.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' LfdNummer allows 12 characters: '000000000012' fits exactly, while a 13-character
            ' value would lose its last character. VonLfdNr and BisLfdNr below use the same limit
            ' of 12.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UB", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "UB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUSNR", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "AUSNR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZZ3", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "ZZ3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ZZ3 allows three characters and ZZ4 one, so for ZZ4 a value 'AB' would be sent as
            ' 'A'. The one-character limit recurs for POSART1, POSART2, Gruppe, LVGRART, Posi, VN,
            ' POSTYP, POSSTAT, ZUSCHLAG, WIEVOR, KZFRMENG, TA, TB, TEXTSYST,
            ' AuftragsBearbeitungFelder and DataNorm.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZZ4", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ZZ4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MENGE", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MENGE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EINHEIT", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "EINHEIT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The same command object and parameter collection serve every modified row in turn.
            ' Before each run the adapter overwrites each parameter's Value with the next row's
            ' value, so nothing carries over from one row to the next, and EP for the second row
            ' is read from that row alone.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EP", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ZEITANS is bound as a VarChar of 10 rather than as a date or time type. Whatever
            ' text the row holds is sent as text, and no date or time conversion happens on the
            ' way.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZEITANS", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ZEITANS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL1", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL2", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL3", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL4", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL5", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPANTEL6", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "EPANTEL6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GP", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "GP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Each of the nine Kurz parameters allows 70 characters. A 75-character Kurz1 is sent
            ' as its first 70, and the stored, shortened text is what later loads see. With nine
            ' such columns, one UPDATE can send up to 630 characters of Kurz text.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz1", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz2", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz3", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz4", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz5", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz6", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz7", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz8", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kurz9", Global.System.Data.SqlDbType.VarChar, 70, Global.System.Data.ParameterDirection.Input, 0, 0, "Kurz9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSART1", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "POSART1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSART2", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "POSART2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LVGRART", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "LVGRART", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' KENNWORT allows 14 characters, and STLNR, below, allows 17. Widths differ from
            ' column to column, so each limit must be read from its own parameter when a column is
            ' widened in the database.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KENNWORT", Global.System.Data.SqlDbType.VarChar, 14, Global.System.Data.ParameterDirection.Input, 0, 0, "KENNWORT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUFABDM", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AUFABDM", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PAUSCH", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PAUSCH", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Posi", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Posi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@STLNR", Global.System.Data.SqlDbType.VarChar, 17, Global.System.Data.ParameterDirection.Input, 0, 0, "STLNR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VN", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "VN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR1", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR2", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR3", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR4", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR4", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR5", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR5", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR6", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR6", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR7", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR7", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR8", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR8", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KNR9", Global.System.Data.SqlDbType.VarChar, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "KNR9", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSTYP", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "POSTYP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@POSSTAT", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "POSSTAT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' For Bit the size 1 is ignored as well. EPAUFGL sends True as 1 and False as 0
            ' exactly as on insert, and the refresh SELECT brings the stored bit back into the
            ' row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPAUFGL", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "EPAUFGL", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZUSCHLAG", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ZUSCHLAG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WIEVOR", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "WIEVOR", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KZFRMENG", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "KZFRMENG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MA", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TA", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "TA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TB", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "TB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TEXTSYST", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "TEXTSYST", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AUFABFAK", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AUFABFAK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragsBearbeitungFelder", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragsBearbeitungFelder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinuten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProLohnMinute", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisProLohnMinute", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisProStdDurchschnitt", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisProStdDurchschnitt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohngebKosten", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "LohngebKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ArtikelNummer, BestellNummer, MATCHCODE and Suchwort each allow 15 characters, as do
            ' OZ28 and OZ further down. Example: a 16-character ArtikelNummer would be stored, and
            ' refreshed into the row, as its first 15 characters.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MATCHCODE", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "MATCHCODE", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchwort", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "Suchwort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAufmass", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAufmass", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonAufmassBlätter", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "VonAufmassBlätter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeLieferschein", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeLieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLieferschein", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLieferschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataNorm", Global.System.Data.SqlDbType.VarChar, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "DataNorm", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Multi", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Multi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenBetrag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StundenAnzahl", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "StundenAnzahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProzentZuAbschlag", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ProzentZuAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' 2147483647 is Integer.MaxValue, the largest Size a parameter can declare. Langtext
            ' is therefore never shortened on update, and it is the one string parameter here
            ' without a practical length limit.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Langtext", Global.System.Data.SqlDbType.[Text], 2147483647, Global.System.Data.ParameterDirection.Input, 0, 0, "Langtext", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ArtikelAuswahl", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "ArtikelAuswahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZeilenTyp", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "ZeilenTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNr", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNr", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "BisLfdNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreis", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreisMat", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreisMat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketPreisLohn", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketPreisLohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PaketMenge", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PaketMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' In_Auftrag_Positionen_gemovt is written from the Current value like every other
            ' flag. Setting it back to False in the DataRow sets it back to 0 in the table on the
            ' next save; no statement here treats any flag as write-once.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@In_Auftrag_Positionen_gemovt", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "In_Auftrag_Positionen_gemovt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagAufLohnMatBeides", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagAufLohnMatBeides", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisInfoArt", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisInfoArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisInfoPreis", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisInfoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' VonLfdZaehler and BisLfdZaehler keep the Int binding used by the insert, so both
            ' commands agree on their type. A change to their column type in the table would have
            ' to be made in both parameter sets.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "VonLfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "BisLfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kennung", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Kennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagNormAltEvtlKennung", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagNormAltEvtlKennung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KennungString", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "KennungString", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' KURZAN allows 55 characters, the widest VarChar limit in the update after the Kurz
            ' columns' 70; a 60-character value keeps its first 55.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KURZAN", Global.System.Data.SqlDbType.VarChar, 55, Global.System.Data.ParameterDirection.Input, 0, 0, "KURZAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ28", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ28", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GaebEP", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "GaebEP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GaebGB", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "GaebGB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Material", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Lohn", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OZ", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "OZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Fremd", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Fremd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZuschlagGruppe", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "ZuschlagGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslösungProStd", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslösungProStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkIstOK", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkIstOK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ausblenden", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Ausblenden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ChildsClosed", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ChildsClosed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZugangLagerGebucht", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ZugangLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbgangLagerGebucht", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "AbgangLagerGebucht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GAEB_FrMenge", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "GAEB_FrMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HatUnterPos", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "HatUnterPos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenEigen", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenEigen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinutenFremd", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinutenFremd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' MinutenWahl and LieferMontierenText each allow five characters. ZuschlagGruppe and
            ' NACHTRKZ allow three, and HKZ, AUSNR and EINHEIT allow four.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinutenWahl", Global.System.Data.SqlDbType.VarChar, 5, Global.System.Data.ParameterDirection.Input, 0, 0, "MinutenWahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Lohn_EK", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Lohn_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Material_EK", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Material_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zu_Fremd_EK", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zu_Fremd_EK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNrTmp", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNrTmp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TmpFormatZahl", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "TmpFormatZahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferMontierenText", Global.System.Data.SqlDbType.VarChar, 5, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferMontierenText", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Para35Anteil", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Para35Anteil", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' KalkManuellNichtOk and MWSTID use TinyInt with size 1, the byte width of SQL
            ' tinyint, which SqlClient ignores. Their range of 0 to 255 is the only limit.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkManuellNichtOk", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkManuellNichtOk", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BruttoPreis", Global.System.Data.SqlDbType.Float, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "BruttoPreis", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' MWSTID is the last of the 126 Current-version parameters. These supply every value
            ' the SET clause writes, and also @AuftragNr and @LfdZaehler for the refresh SELECT,
            ' which therefore looks up the row under its new key, not its old one.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MWSTID", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MWSTID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The two Original parameters reuse the source columns AuftragNr and LfdZaehler but
            ' read DataRowVersion.Original, the values from when the row was loaded or last
            ' accepted. They feed only the WHERE clause of the UPDATE, so an edited key still
            ' reaches the stored row under its old values.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' If the WHERE clause matches no stored row, for instance because the row was deleted
            ' or its key was changed in the table since loading, the UPDATE affects zero rows and
            ' Update raises DBConcurrencyException for this DataRow. On success the adapter
            ' accepts the row's changes, so its new values become the Original version and the
            ' next save searches by the updated key.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
    End Class
End Namespace
