' Builds the SqlDataAdapter that moves rows between the Auftrag_Kalkulations_Ergebnisse table on
' SQL Server and the DataSet table of the same name. It installs one table mapping and three write
' commands. A row is found through four columns: AuftragNr, SonstKey, Status and MengeAusAufmaß.
' Delete and update locate it by those columns' Original values, while insert and update write all
' 74 columns from Current values. Insert and update each end with a SELECT that rereads the stored
' row by its Current key. Update also compares every non-key column with its loaded value, so a
' row changed elsewhere since loading is not matched.
Namespace tblAuftrag_Kalkulations_ErgebnisseTableAdapters
    
    Partial Public Class Auftrag_Kalkulations_ErgebnisseTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Replaces _adapter with a newly built SqlDataAdapter and configures it in a fixed order:
        ''' table mapping, then delete, insert and update commands, each tied to the connection
        ''' Me.Connection returns. No SQL runs here. The statements execute only when the adapter's
        ''' Update walks changed rows and picks a command by each row's RowState. The attributes
        ''' make the debugger step over this method and tag it with the typed DataSet generator
        ''' tool. Every SQL text, parameter name and column name below must stay in agreement,
        ''' because nothing checks them until a statement reaches the server.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' Creating the adapter must come first, because every following line dereferences
            ' _adapter. Mappings and commands set on any adapter previously held in the field are
            ' not carried over; they exist only on this new instance. A reference to the old
            ' adapter held elsewhere keeps the old configuration, since only the field is
            ' overwritten.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            ' One DataTableMapping links a result-set name coming from the database to a table in
            ' the DataSet and carries the column mappings added below. It has no effect until it
            ' is added to the adapter at the end of the mapping block.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' "Table" is the source-table name that Fill and Update use when the caller passes
            ' none, so this mapping applies to calls such as Fill(dataSet) or Update(dataSet). A
            ' second result set would be named Table1 and is not covered by this mapping.
            tableMapping.SourceTable = "Table"
            ' Rows read under the source name Table land in the DataSet table with this name, and
            ' rows to write are taken from it. If the typed table were renamed without changing
            ' this string, Fill would not fill the typed table and Update would not reach its
            ' changed rows.
            tableMapping.DataSetTable = "Auftrag_Kalkulations_Ergebnisse"
            ' Each of the 74 column mappings pairs a result column with the DataColumn of the
            ' identical name, so values are matched by name, not position. The order of these Add
            ' calls and the column order of a SELECT are therefore free. A column used in the SQL
            ' must exist in the typed table under exactly this spelling, or its values never reach
            ' the DataColumn the parameters read from.
            tableMapping.ColumnMappings.Add("AuftragNr", "AuftragNr")
            ' SonstKey is the second of the four columns the delete and update WHERE clauses use
            ' to find a row. Like AuftragNr it is sent as VarChar, so casing and trailing spaces
            ' are compared by the server's collation rules, not by .NET string equality.
            tableMapping.ColumnMappings.Add("SonstKey", "SonstKey")
            ' Status belongs to the row-identifying group, so rows that share AuftragNr and
            ' SonstKey but differ in Status are separate rows for every statement here. For
            ' example, ("A1", "K", 1, True) and ("A1", "K", 2, True) are deleted or updated
            ' independently. It travels as SmallInt, so its values must fit into a 16-bit integer.
            tableMapping.ColumnMappings.Add("Status", "Status")
            ' MengeAusAufmaß completes the four-column row identity and is sent as Bit, so apart
            ' from NULL it holds only true or false. Rows equal in the other three columns but
            ' differing here are treated as separate rows. The ß is part of the identifier: the
            ' mapping, the bracketed SQL names and the @MengeAusAufmaß parameters all use it, and
            ' spelling any one of them with ss breaks the match.
            tableMapping.ColumnMappings.Add("MengeAusAufmaß", "MengeAusAufmaß")
            ' The Netto, Aufschlag, Zuschlag and Abschlag groups each come in Material, Lohn and
            ' Sonder variants. All are sent as SqlDbType.Float, which corresponds to a .NET
            ' Double. This adapter only copies them between row and table and computes nothing
            ' from them.
            tableMapping.ColumnMappings.Add("Netto_Material", "Netto_Material")
            tableMapping.ColumnMappings.Add("Netto_Lohn", "Netto_Lohn")
            tableMapping.ColumnMappings.Add("Netto_Sonder", "Netto_Sonder")
            ' The Aufschlag trio mirrors the Netto trio column for column. Nothing in this method
            ' ties a value here to its Netto counterpart, so any relation between them must
            ' already hold in the DataRow before Update, because insert and update store each
            ' column exactly as given.
            tableMapping.ColumnMappings.Add("Aufschlag_Material", "Aufschlag_Material")
            tableMapping.ColumnMappings.Add("Aufschlag_Lohn", "Aufschlag_Lohn")
            tableMapping.ColumnMappings.Add("Aufschlag_Sonder", "Aufschlag_Sonder")
            ' The three Zuschlag columns are followed directly by their EK variants, six Zuschlag
            ' columns in all. Each one is independent in the mapping, the INSERT list and the
            ' update's concurrency clause, so dropping one means removing it from all three
            ' places.
            tableMapping.ColumnMappings.Add("Zuschlag_Material", "Zuschlag_Material")
            tableMapping.ColumnMappings.Add("Zuschlag_Lohn", "Zuschlag_Lohn")
            tableMapping.ColumnMappings.Add("Zuschlag_Sonder", "Zuschlag_Sonder")
            ' EK variants exist for Zuschlag and Abschlag in all three groups. Aufschlag has only
            ' Material and Sonder EK variants, and those two come later in the list. No
            ' Aufschlag_LohnEK column appears anywhere in this adapter.
            tableMapping.ColumnMappings.Add("Zuschlag_MaterialEK", "Zuschlag_MaterialEK")
            tableMapping.ColumnMappings.Add("Zuschlag_LohnEK", "Zuschlag_LohnEK")
            tableMapping.ColumnMappings.Add("Zuschlag_SonderEK", "Zuschlag_SonderEK")
            ' The Abschlag block repeats the Material, Lohn, Sonder pattern plus its EK variants.
            ' As with every float column, a DBNull in the DataRow goes to the server as NULL, not
            ' zero. The update's IsNull parameters keep NULL and zero apart when checking for
            ' concurrent changes.
            tableMapping.ColumnMappings.Add("Abschlag_Material", "Abschlag_Material")
            tableMapping.ColumnMappings.Add("Abschlag_Lohn", "Abschlag_Lohn")
            tableMapping.ColumnMappings.Add("Abschlag_Sonder", "Abschlag_Sonder")
            tableMapping.ColumnMappings.Add("Abschlag_MaterialEK", "Abschlag_MaterialEK")
            tableMapping.ColumnMappings.Add("Abschlag_LohnEK", "Abschlag_LohnEK")
            tableMapping.ColumnMappings.Add("Abschlag_SonderEK", "Abschlag_SonderEK")
            ' Auslösung and MengeAusAufmaß are the two identifiers with non-ASCII letters. The
            ' insert and update texts carry Auslösung unescaped inside brackets, so the source
            ' file's encoding must preserve the ö or those statements stop matching the table.
            tableMapping.ColumnMappings.Add("Auslösung", "Auslösung")
            ' GemeinkostenProz and LohnGebKostenProz are stored alongside Gemeinkosten and
            ' LohnGebKosten further down. The adapter writes both forms as given and derives
            ' neither from the other, so a row whose two values disagree is saved unchanged.
            tableMapping.ColumnMappings.Add("GemeinkostenProz", "GemeinkostenProz")
            tableMapping.ColumnMappings.Add("LohnGebKostenProz", "LohnGebKostenProz")
            tableMapping.ColumnMappings.Add("LohnSelbstkostenProStd", "LohnSelbstkostenProStd")
            ' Aufschlag_MaterialEK and Aufschlag_SonderEK sit here, after LohnSelbstkostenProStd,
            ' not beside the other Aufschlag columns. That position is harmless in the mapping,
            ' which matches by name. The INSERT repeats the same order in its column list and its
            ' VALUES list, and those two lists must stay aligned pairwise.
            tableMapping.ColumnMappings.Add("Aufschlag_MaterialEK", "Aufschlag_MaterialEK")
            tableMapping.ColumnMappings.Add("Aufschlag_SonderEK", "Aufschlag_SonderEK")
            ' GeldZuschlag and GeldAbschlag are handled exactly like every other float column.
            ' Nothing here distinguishes kinds of values, so units and sign conventions are up to
            ' the code that fills the row.
            tableMapping.ColumnMappings.Add("GeldZuschlag", "GeldZuschlag")
            tableMapping.ColumnMappings.Add("GeldAbschlag", "GeldAbschlag")
            ' The _FIX columns start here and run through MaterialAufschlagsMulti_FIX, 24 columns
            ' in all. The suffix changes nothing in this adapter: these columns are mapped,
            ' inserted, updated and concurrency-checked exactly like the unsuffixed columns.
            tableMapping.ColumnMappings.Add("MaterialNetto_FIX", "MaterialNetto_FIX")
            tableMapping.ColumnMappings.Add("MatAufschlag_FIX", "MatAufschlag_FIX")
            tableMapping.ColumnMappings.Add("MatZuschlag_FIX", "MatZuschlag_FIX")
            tableMapping.ColumnMappings.Add("MatAbschlag_FIX", "MatAbschlag_FIX")
            tableMapping.ColumnMappings.Add("MatAufschlagEK_FIX", "MatAufschlagEK_FIX")
            tableMapping.ColumnMappings.Add("MatZuschlagEK_FIX", "MatZuschlagEK_FIX")
            tableMapping.ColumnMappings.Add("MatAbschlagEK_FIX", "MatAbschlagEK_FIX")
            ' LohnMinAnzahl_FIX and LohnStdAnzahl_FIX are separate columns, as are
            ' AnzahlLohnMinuten and AnzahlLohnStd further down. This adapter stores each pair as
            ' two values and never derives one from the other. A caller that changes one must set
            ' the other itself if the two are meant to agree.
            tableMapping.ColumnMappings.Add("LohnMinAnzahl_FIX", "LohnMinAnzahl_FIX")
            tableMapping.ColumnMappings.Add("LohnStdAnzahl_FIX", "LohnStdAnzahl_FIX")
            tableMapping.ColumnMappings.Add("LohnStdBetragSumme_FIX", "LohnStdBetragSumme_FIX")
            tableMapping.ColumnMappings.Add("LohnZuschlagSumme_FIX", "LohnZuschlagSumme_FIX")
            tableMapping.ColumnMappings.Add("LohnAbschlagSumme_FIX", "LohnAbschlagSumme_FIX")
            tableMapping.ColumnMappings.Add("LohnZuschlagSummeEK_FIX", "LohnZuschlagSummeEK_FIX")
            tableMapping.ColumnMappings.Add("LohnAbschlagSummeEK_FIX", "LohnAbschlagSummeEK_FIX")
            tableMapping.ColumnMappings.Add("LohnNettoBetrag_FIX", "LohnNettoBetrag_FIX")
            tableMapping.ColumnMappings.Add("MontageProMinSumme_FIX", "MontageProMinSumme_FIX")
            ' The OhneKalk_FIX group has the same seven-column shape as the Mat..._FIX group
            ' above: a base column, then Aufschlag, Zuschlag and Abschlag, then their EK variants.
            ' Keeping the groups parallel matters only to callers, since the adapter treats every
            ' column on its own.
            tableMapping.ColumnMappings.Add("OhneKalk_FIX", "OhneKalk_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkAufschlag_FIX", "OhneKalkAufschlag_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkZuschlag_FIX", "OhneKalkZuschlag_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkAbschlag_FIX", "OhneKalkAbschlag_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkAufschlagEK_FIX", "OhneKalkAufschlagEK_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkZuschlagEK_FIX", "OhneKalkZuschlagEK_FIX")
            tableMapping.ColumnMappings.Add("OhneKalkAbschlagEK_FIX", "OhneKalkAbschlagEK_FIX")
            ' MaterialAufschlagsMulti_FIX closes the _FIX block and is written and compared like
            ' any other Double. A stored 0 and a NULL stay distinguishable, because the update
            ' statement tests IS NULL separately from equality.
            tableMapping.ColumnMappings.Add("MaterialAufschlagsMulti_FIX", "MaterialAufschlagsMulti_FIX")
            ' The five Leih columns are independent floats. Leih_Brutto is not computed from
            ' Leih_Netto here, and an inconsistent pair is stored exactly as it stands in the
            ' DataRow.
            tableMapping.ColumnMappings.Add("Leih_Netto", "Leih_Netto")
            tableMapping.ColumnMappings.Add("Leih_Brutto", "Leih_Brutto")
            tableMapping.ColumnMappings.Add("Leih_Aufschlag", "Leih_Aufschlag")
            tableMapping.ColumnMappings.Add("Leih_Zuschlag", "Leih_Zuschlag")
            tableMapping.ColumnMappings.Add("Leih_Abschlag", "Leih_Abschlag")
            tableMapping.ColumnMappings.Add("DB", "DB")
            tableMapping.ColumnMappings.Add("DB_Std", "DB_Std")
            ' LohnStdBetrag through LohnGebKosten form the last float block before the two totals.
            ' Every float column follows the same path: its Current value goes into the INSERT or
            ' SET list, and its Original value goes into the update's IsNull and equality test.
            tableMapping.ColumnMappings.Add("LohnStdBetrag", "LohnStdBetrag")
            tableMapping.ColumnMappings.Add("MontageKostenProMin", "MontageKostenProMin")
            tableMapping.ColumnMappings.Add("AnzahlLohnMinuten", "AnzahlLohnMinuten")
            tableMapping.ColumnMappings.Add("AnzahlLohnStd", "AnzahlLohnStd")
            tableMapping.ColumnMappings.Add("LohnNettoBetrag", "LohnNettoBetrag")
            ' SonderBetrag is stored next to Netto_Sonder and the other Sonder columns, with no
            ' link between them in this code.
            tableMapping.ColumnMappings.Add("SonderBetrag", "SonderBetrag")
            tableMapping.ColumnMappings.Add("KalkMaterial", "KalkMaterial")
            tableMapping.ColumnMappings.Add("Gemeinkosten", "Gemeinkosten")
            tableMapping.ColumnMappings.Add("LohnGebKosten", "LohnGebKosten")
            ' Endbetrag_Netto and Endbetrag_Brutto are both stored, not one computed from the
            ' other, so the DataRow must already hold consistent totals. After an insert or
            ' update, the trailing SELECT reloads them, which brings into the row any change a
            ' server-side default or trigger makes.
            tableMapping.ColumnMappings.Add("Endbetrag_Netto", "Endbetrag_Netto")
            tableMapping.ColumnMappings.Add("Endbetrag_Brutto", "Endbetrag_Brutto")
            ' KalkDatum is the only date column and is sent as SqlDbType.DateTime. A DataRow value
            ' outside the range of SQL Server's datetime type makes the insert or update fail with
            ' an overflow error instead of being stored.
            tableMapping.ColumnMappings.Add("KalkDatum", "KalkDatum")
            ' Benutzer is the last mapped column and the only text column outside the key. It is
            ' written as VarChar sized from the value, so its length limit is enforced by the
            ' table column on the server, not here.
            tableMapping.ColumnMappings.Add("Benutzer", "Benutzer")
            ' The mapping takes effect only after this Add. Update(dataSet) uses this same mapping
            ' to decide which DataTable to write, so without it Update would look for a table
            ' literally named Table.
            Me._adapter.TableMappings.Add(tableMapping)
            ' DeleteCommand runs for rows in the Deleted state. Such rows keep only their Original
            ' version, which is why every parameter below reads DataRowVersion.Original; no
            ' Current version exists for them.
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' During Update, the adapter opens this connection if it is closed and closes it again
            ' afterwards; a connection the caller already opened stays open. Me.Connection is read
            ' now, so the command holds the connection object that exists at this moment.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' The WHERE clause compares only the four identifying columns, using their values from
            ' when the row was loaded, so changes to other columns do not stop the delete. If a
            ' stored key value differs, for example Status is now 3 while @Original_Status is 2,
            ' no row matches and the adapter raises DBConcurrencyException for that row. An
            ' original NULL in any key column also matches nothing, because = never holds against
            ' NULL. The table is named without the dbo schema, so it resolves through the
            ' connecting user's default schema.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM Auftrag_Kalkulations_Ergebnisse"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @Origina"& _ 
                "l_AuftragNr) AND (SonstKey = @Original_SonstKey) AND (Status = @Original_Statu"& _ 
                "s) AND (MengeAusAufmaß = @Original_MengeAusAufmaß)"
            ' Text means the server parses the string as an ad hoc batch. StoredProcedure would
            ' make the server treat the whole string as a procedure name.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' The thirteen constructor arguments are: name, SQL type, size, direction, precision,
            ' scale, source column, row version, source-column null mapping, value, and three XML
            ' schema strings that matter only for Xml parameters. Here size 10 caps the
            ' transmitted AuftragNr at ten characters. The insert and update parameters pass size
            ' 0 and let each value set its own length.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' SonstKey uses the same ten-character limit. Precision and scale are 0 because they
            ' apply only to numeric types. The false null-mapping flag means the parameter carries
            ' the column value itself rather than a 0/1 null indicator.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Size 2 matches the two-byte SmallInt, but for fixed-size types SqlClient derives the
            ' length from the type, so this size does not change what is sent. The Original Status
            ' must be convertible to Int16, or the conversion fails before the command runs.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Four parameters serve the four placeholders. Adding a column to this WHERE clause
            ' needs a matching Original-version parameter here, or the server rejects the batch
            ' because a variable is undeclared.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' InsertCommand runs for rows in the Added state. Added rows have no Original version,
            ' so its parameters read DataRowVersion.Current, and no concurrency check takes place.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' Uses the same connection as the delete command, so inserts, updates and deletes from
            ' one Update call all go over this connection, one row at a time.
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' Two statements joined by CR LF: the INSERT, then a SELECT of all 74 columns filtered
            ' by the four key values just inserted. The command's default UpdatedRowSource of Both
            ' copies the first returned row back into the DataRow, so server-side defaults or
            ' trigger changes become visible. AcceptChanges then makes them the Original values.
            ' INSERT pairs its column list with VALUES by position, so both lists must keep the
            ' same order. The pieces are split mid-identifier ("[St" then "atus]") and are valid
            ' only once concatenated.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[Auftrag_Kalkulations_Ergebnisse] ([AuftragNr], [SonstKey], [St"& _ 
                "atus], [MengeAusAufmaß], [Netto_Material], [Netto_Lohn], [Netto_Sonder], [Aufsc"& _ 
                "hlag_Material], [Aufschlag_Lohn], [Aufschlag_Sonder], [Zuschlag_Material], [Zus"& _ 
                "chlag_Lohn], [Zuschlag_Sonder], [Zuschlag_MaterialEK], [Zuschlag_LohnEK], [Zusc"& _ 
                "hlag_SonderEK], [Abschlag_Material], [Abschlag_Lohn], [Abschlag_Sonder], [Absch"& _ 
                "lag_MaterialEK], [Abschlag_LohnEK], [Abschlag_SonderEK], [Auslösung], [Gemeinko"& _ 
                "stenProz], [LohnGebKostenProz], [LohnSelbstkostenProStd], [Aufschlag_MaterialEK]"& _ 
                ", [Aufschlag_SonderEK], [GeldZuschlag], [GeldAbschlag], [MaterialNetto_FIX], [M"& _ 
                "atAufschlag_FIX], [MatZuschlag_FIX], [MatAbschlag_FIX], [MatAufschlagEK_FIX], ["& _ 
                "MatZuschlagEK_FIX], [MatAbschlagEK_FIX], [LohnMinAnzahl_FIX], [LohnStdAnzahl_FI"& _ 
                "X], [LohnStdBetragSumme_FIX], [LohnZuschlagSumme_FIX], [LohnAbschlagSumme_FIX],"& _ 
                " [LohnZuschlagSummeEK_FIX], [LohnAbschlagSummeEK_FIX], [LohnNettoBetrag_FIX], ["& _ 
                "MontageProMinSumme_FIX], [OhneKalk_FIX], [OhneKalkAufschlag_FIX], [OhneKalkZusc"& _ 
                "hlag_FIX], [OhneKalkAbschlag_FIX], [OhneKalkAufschlagEK_FIX], [OhneKalkZuschlag"& _ 
                "EK_FIX], [OhneKalkAbschlagEK_FIX], [MaterialAufschlagsMulti_FIX], [Leih_Netto], "& _ 
                "[Leih_Brutto], [Leih_Aufschlag], [Leih_Zuschlag], [Leih_Abschlag], [DB], [DB_St"& _ 
                "d], [LohnStdBetrag], [MontageKostenProMin], [AnzahlLohnMinuten], [AnzahlLohnStd"& _ 
                "], [LohnNettoBetrag], [SonderBetrag], [KalkMaterial], [Gemeinkosten], [LohnGebK"& _ 
                "osten], [Endbetrag_Netto], [Endbetrag_Brutto], [KalkDatum], [Benutzer]) VALUES ("& _ 
                "@AuftragNr, @SonstKey, @Status, @MengeAusAufmaß, @Netto_Material, @Netto_Lohn, "& _ 
                "@Netto_Sonder, @Aufschlag_Material, @Aufschlag_Lohn, @Aufschlag_Sonder, @Zuschl"& _ 
                "ag_Material, @Zuschlag_Lohn, @Zuschlag_Sonder, @Zuschlag_MaterialEK, @Zuschlag_"& _ 
                "LohnEK, @Zuschlag_SonderEK, @Abschlag_Material, @Abschlag_Lohn, @Abschlag_Sonde"& _ 
                "r, @Abschlag_MaterialEK, @Abschlag_LohnEK, @Abschlag_SonderEK, @Auslösung, @Gem"& _ 
                "einkostenProz, @LohnGebKostenProz, @LohnSelbstkostenProStd, @Aufschlag_Material"& _ 
                "EK, @Aufschlag_SonderEK, @GeldZuschlag, @GeldAbschlag, @MaterialNetto_FIX, @MatA"& _ 
                "ufschlag_FIX, @MatZuschlag_FIX, @MatAbschlag_FIX, @MatAufschlagEK_FIX, @MatZusch"& _ 
                "lagEK_FIX, @MatAbschlagEK_FIX, @LohnMinAnzahl_FIX, @LohnStdAnzahl_FIX, @LohnStdB"& _ 
                "etragSumme_FIX, @LohnZuschlagSumme_FIX, @LohnAbschlagSumme_FIX, @LohnZuschlagSu"& _ 
                "mmeEK_FIX, @LohnAbschlagSummeEK_FIX, @LohnNettoBetrag_FIX, @MontageProMinSumme_F"& _ 
                "IX, @OhneKalk_FIX, @OhneKalkAufschlag_FIX, @OhneKalkZuschlag_FIX, @OhneKalkAbsch"& _ 
                "lag_FIX, @OhneKalkAufschlagEK_FIX, @OhneKalkZuschlagEK_FIX, @OhneKalkAbschlagEK_"& _ 
                "FIX, @MaterialAufschlagsMulti_FIX, @Leih_Netto, @Leih_Brutto, @Leih_Aufschlag, "& _ 
                "@Leih_Zuschlag, @Leih_Abschlag, @DB, @DB_Std, @LohnStdBetrag, @MontageKostenProM"& _ 
                "in, @AnzahlLohnMinuten, @AnzahlLohnStd, @LohnNettoBetrag, @SonderBetrag, @KalkMa"& _ 
                "terial, @Gemeinkosten, @LohnGebKosten, @Endbetrag_Netto, @Endbetrag_Brutto, @Ka"& _ 
                "lkDatum, @Benutzer);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, SonstKey, Status, MengeAusAufmaß, Netto_Materi"& _ 
                "al, Netto_Lohn, Netto_Sonder, Aufschlag_Material, Aufschlag_Lohn, Aufschlag_Son"& _ 
                "der, Zuschlag_Material, Zuschlag_Lohn, Zuschlag_Sonder, Zuschlag_MaterialEK, Zu"& _ 
                "schlag_LohnEK, Zuschlag_SonderEK, Abschlag_Material, Abschlag_Lohn, Abschlag_So"& _ 
                "nder, Abschlag_MaterialEK, Abschlag_LohnEK, Abschlag_SonderEK, Auslösung, Gemei"& _ 
                "nkostenProz, LohnGebKostenProz, LohnSelbstkostenProStd, Aufschlag_MaterialEK, Au"& _ 
                "fschlag_SonderEK, GeldZuschlag, GeldAbschlag, MaterialNetto_FIX, MatAufschlag_FI"& _ 
                "X, MatZuschlag_FIX, MatAbschlag_FIX, MatAufschlagEK_FIX, MatZuschlagEK_FIX, MatA"& _ 
                "bschlagEK_FIX, LohnMinAnzahl_FIX, LohnStdAnzahl_FIX, LohnStdBetragSumme_FIX, Loh"& _ 
                "nZuschlagSumme_FIX, LohnAbschlagSumme_FIX, LohnZuschlagSummeEK_FIX, LohnAbschlag"& _ 
                "SummeEK_FIX, LohnNettoBetrag_FIX, MontageProMinSumme_FIX, OhneKalk_FIX, OhneKalk"& _ 
                "Aufschlag_FIX, OhneKalkZuschlag_FIX, OhneKalkAbschlag_FIX, OhneKalkAufschlagEK_"& _ 
                "FIX, OhneKalkZuschlagEK_FIX, OhneKalkAbschlagEK_FIX, MaterialAufschlagsMulti_FIX"& _ 
                ", Leih_Netto, Leih_Brutto, Leih_Aufschlag, Leih_Zuschlag, Leih_Abschlag, DB, DB_"& _ 
                "Std, LohnStdBetrag, MontageKostenProMin, AnzahlLohnMinuten, AnzahlLohnStd, LohnN"& _ 
                "ettoBetrag, SonderBetrag, KalkMaterial, Gemeinkosten, LohnGebKosten, Endbetrag_N"& _ 
                "etto, Endbetrag_Brutto, KalkDatum, Benutzer FROM Auftrag_Kalkulations_Ergebniss"& _ 
                "e WHERE (AuftragNr = @AuftragNr) AND (MengeAusAufmaß = @MengeAusAufmaß) AND (Sons"& _ 
                "tKey = @SonstKey) AND (Status = @Status)"
            ' The server receives both statements as one batch, so the SELECT reads the row the
            ' INSERT just wrote in the same round trip.
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters use size 0, which lets SqlClient size each value from the value
            ' itself, and DataRowVersion.Current, the only version an added row has. SqlClient
            ' binds by name, so the order of these Add calls need not follow the VALUES list.
            ' Every @name in the text needs exactly one parameter here.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @SonstKey, like the other three key parameters, appears twice in the batch: once in
            ' VALUES and once in the SELECT's WHERE clause. One parameter serves both places, so
            ' the SELECT looks up exactly the key that was inserted.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @MengeAusAufmaß is the last key parameter. The SELECT lists the key conditions in a
            ' different order from the INSERT columns, which has no effect, because the conditions
            ' are joined with AND and bound by name.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Each float parameter from here on reads its DataColumn's Current value. A DBNull
            ' there is sent as SQL NULL, and a Double is passed as SqlDbType.Float.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Zuschlag_MaterialEK begins the three EK parameters that sit between the Zuschlag and
            ' Abschlag groups. Their place in this list follows the column list, but binding by
            ' name would accept any order.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_LohnEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_LohnEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @Auslösung must be spelled with the same ö as in the VALUES list. A mismatch leaves
            ' the placeholder undeclared and the server rejects the whole batch, so the insert
            ' fails instead of storing NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auslösung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auslösung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GemeinkostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenProz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGebKostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKostenProz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnSelbstkostenProStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnSelbstkostenProStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @Aufschlag_MaterialEK and @Aufschlag_SonderEK come after @LohnSelbstkostenProStd,
            ' mirroring their place in the INSERT column list. There is no parameter for an
            ' Aufschlag_LohnEK column because none appears in the statement.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GeldZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GeldAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The 24 _FIX parameters follow, each a Float read from the Current value. A NULL _FIX
            ' value is inserted as NULL; it is not filled from the corresponding unsuffixed
            ' column.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialNetto_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialNetto_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinAnzahl_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdAnzahl_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdBetragSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetragSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnZuschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnAbschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnZuschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnAbschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnNettoBetrag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageProMinSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @OhneKalk_FIX opens the seven OhneKalk parameters. A parameter whose placeholder has
            ' been removed from the text is declared but unused and does no harm. Removing a
            ' parameter while its placeholder stays makes the batch fail.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalk_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalk_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialAufschlagsMulti_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialAufschlagsMulti_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' The Leih parameters, like all insert parameters, are Input only. Values the server
            ' changes come back through the trailing SELECT, not through output parameters.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Aufschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Aufschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Zuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Zuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Abschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Abschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DB", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DB_Std", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB_Std", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageKostenProMin", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageKostenProMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' SourceColumn names the database-side column, and during Update it is translated
            ' through the column mappings to the DataColumn. Renaming only a DataColumn therefore
            ' means changing just the mapping's second argument. Renaming a table column means
            ' changing the SQL, the mapping's first argument and this string.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlLohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlLohnStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnNettoBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonderBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonderBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkMaterial", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkMaterial", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGebKosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' If the INSERT succeeds with a NULL in any key column, the SELECT's equality test
            ' finds nothing. No refresh then happens, and the DataRow keeps exactly the values it
            ' sent, Endbetrag_Netto and Endbetrag_Brutto included.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Endbetrag_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Endbetrag_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @KalkDatum is the only DateTime parameter of the insert. SQL datetime stores time at
            ' a coarser resolution than .NET DateTime, so after the refresh the DataRow can hold a
            ' slightly different time than the one sent.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @Benutzer ends the list at 74 insert parameters, one per column. With size 0 the
            ' string length comes from the value, and a NULL Benutzer is sent as SQL NULL.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Benutzer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Benutzer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' UpdateCommand runs for rows in the Modified state and needs both row versions.
            ' Current values feed the SET list and the final SELECT. Original values locate the
            ' row and check that nobody changed it since it was loaded.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            ' This command uses the same connection. When an update of one row affects zero rows,
            ' the adapter raises DBConcurrencyException for that row. If ContinueUpdateOnError is
            ' set instead, the row gets a RowError and processing continues.
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' SET writes all 74 columns, keys included, so a changed key is saved while WHERE
            ' still finds the row by its Original key. Each other column adds (@IsNull_X = 1 AND X
            ' IS NULL) OR (X = @Original_X), so the row matches only if every value still equals
            ' what was loaded. For example, Netto_Lohn loaded as 40 and changed elsewhere to 45
            ' makes its term false, so zero rows are affected. The trailing SELECT uses Current
            ' key parameters, so after AuftragNr changes from A1 to A2 it rereads the row under
            ' A2.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[Auftrag_Kalkulations_Ergebnisse] SET [AuftragNr] = @AuftragNr, [Son"& _ 
                "stKey] = @SonstKey, [Status] = @Status, [MengeAusAufmaß] = @MengeAusAufmaß, [Net"& _ 
                "to_Material] = @Netto_Material, [Netto_Lohn] = @Netto_Lohn, [Netto_Sonder] = @Ne"& _ 
                "tto_Sonder, [Aufschlag_Material] = @Aufschlag_Material, [Aufschlag_Lohn] = @Auf"& _ 
                "schlag_Lohn, [Aufschlag_Sonder] = @Aufschlag_Sonder, [Zuschlag_Material] = @Zusc"& _ 
                "hlag_Material, [Zuschlag_Lohn] = @Zuschlag_Lohn, [Zuschlag_Sonder] = @Zuschlag_S"& _ 
                "onder, [Zuschlag_MaterialEK] = @Zuschlag_MaterialEK, [Zuschlag_LohnEK] = @Zuschl"& _ 
                "ag_LohnEK, [Zuschlag_SonderEK] = @Zuschlag_SonderEK, [Abschlag_Material] = @Absc"& _ 
                "hlag_Material, [Abschlag_Lohn] = @Abschlag_Lohn, [Abschlag_Sonder] = @Abschlag_S"& _ 
                "onder, [Abschlag_MaterialEK] = @Abschlag_MaterialEK, [Abschlag_LohnEK] = @Absch"& _ 
                "lag_LohnEK, [Abschlag_SonderEK] = @Abschlag_SonderEK, [Auslösung] = @Auslösung, "& _ 
                "[GemeinkostenProz] = @GemeinkostenProz, [LohnGebKostenProz] = @LohnGebKostenProz"& _ 
                ", [LohnSelbstkostenProStd] = @LohnSelbstkostenProStd, [Aufschlag_MaterialEK] = @A"& _ 
                "ufschlag_MaterialEK, [Aufschlag_SonderEK] = @Aufschlag_SonderEK, [GeldZuschlag] "& _ 
                "= @GeldZuschlag, [GeldAbschlag] = @GeldAbschlag, [MaterialNetto_FIX] = @Material"& _ 
                "Netto_FIX, [MatAufschlag_FIX] = @MatAufschlag_FIX, [MatZuschlag_FIX] = @MatZusch"& _ 
                "lag_FIX, [MatAbschlag_FIX] = @MatAbschlag_FIX, [MatAufschlagEK_FIX] = @MatAufsc"& _ 
                "hlagEK_FIX, [MatZuschlagEK_FIX] = @MatZuschlagEK_FIX, [MatAbschlagEK_FIX] = @Mat"& _ 
                "AbschlagEK_FIX, [LohnMinAnzahl_FIX] = @LohnMinAnzahl_FIX, [LohnStdAnzahl_FIX] = "& _ 
                "@LohnStdAnzahl_FIX, [LohnStdBetragSumme_FIX] = @LohnStdBetragSumme_FIX, [LohnZus"& _ 
                "chlagSumme_FIX] = @LohnZuschlagSumme_FIX, [LohnAbschlagSumme_FIX] = @LohnAbschla"& _ 
                "gSumme_FIX, [LohnZuschlagSummeEK_FIX] = @LohnZuschlagSummeEK_FIX, [LohnAbschlagS"& _ 
                "ummeEK_FIX] = @LohnAbschlagSummeEK_FIX, [LohnNettoBetrag_FIX] = @LohnNettoBetrag"& _ 
                "_FIX, [MontageProMinSumme_FIX] = @MontageProMinSumme_FIX, [OhneKalk_FIX] = @Ohne"& _ 
                "Kalk_FIX, [OhneKalkAufschlag_FIX] = @OhneKalkAufschlag_FIX, [OhneKalkZuschlag_FI"& _ 
                "X] = @OhneKalkZuschlag_FIX, [OhneKalkAbschlag_FIX] = @OhneKalkAbschlag_FIX, [Ohn"& _ 
                "eKalkAufschlagEK_FIX] = @OhneKalkAufschlagEK_FIX, [OhneKalkZuschlagEK_FIX] = @Oh"& _ 
                "neKalkZuschlagEK_FIX, [OhneKalkAbschlagEK_FIX] = @OhneKalkAbschlagEK_FIX, [Mater"& _ 
                "ialAufschlagsMulti_FIX] = @MaterialAufschlagsMulti_FIX, [Leih_Netto] = @Leih_Net"& _ 
                "to, [Leih_Brutto] = @Leih_Brutto, [Leih_Aufschlag] = @Leih_Aufschlag, [Leih_Zusc"& _ 
                "hlag] = @Leih_Zuschlag, [Leih_Abschlag] = @Leih_Abschlag, [DB] = @DB, [DB_Std] ="& _ 
                " @DB_Std, [LohnStdBetrag] = @LohnStdBetrag, [MontageKostenProMin] = @MontageKost"& _ 
                "enProMin, [AnzahlLohnMinuten] = @AnzahlLohnMinuten, [AnzahlLohnStd] = @AnzahlLoh"& _ 
                "nStd, [LohnNettoBetrag] = @LohnNettoBetrag, [SonderBetrag] = @SonderBetrag, [Kalk"& _ 
                "Material] = @KalkMaterial, [Gemeinkosten] = @Gemeinkosten, [LohnGebKosten] = @Lo"& _ 
                "hnGebKosten, [Endbetrag_Netto] = @Endbetrag_Netto, [Endbetrag_Brutto] = @Endbetr"& _ 
                "ag_Brutto, [KalkDatum] = @KalkDatum, [Benutzer] = @Benutzer WHERE (([AuftragNr] "& _ 
                "= @Original_AuftragNr) AND ([SonstKey] = @Original_SonstKey) AND ([Status] = @Or"& _ 
                "iginal_Status) AND ([MengeAusAufmaß] = @Original_MengeAusAufmaß) AND ((@IsNull_N"& _ 
                "etto_Material = 1 AND [Netto_Material] IS NULL) OR ([Netto_Material] = @Origina"& _ 
                "l_Netto_Material)) AND ((@IsNull_Netto_Lohn = 1 AND [Netto_Lohn] IS NULL) OR ([N"& _ 
                "etto_Lohn] = @Original_Netto_Lohn)) AND ((@IsNull_Netto_Sonder = 1 AND [Netto_So"& _ 
                "nder] IS NULL) OR ([Netto_Sonder] = @Original_Netto_Sonder)) AND ((@IsNull_Aufsc"& _ 
                "hlag_Material = 1 AND [Aufschlag_Material] IS NULL) OR ([Aufschlag_Material] = @"& _ 
                "Original_Aufschlag_Material)) AND ((@IsNull_Aufschlag_Lohn = 1 AND [Aufschlag_Lo"& _ 
                "hn] IS NULL) OR ([Aufschlag_Lohn] = @Original_Aufschlag_Lohn)) AND ((@IsNull_Auf"& _ 
                "schlag_Sonder = 1 AND [Aufschlag_Sonder] IS NULL) OR ([Aufschlag_Sonder] = @Orig"& _ 
                "inal_Aufschlag_Sonder)) AND ((@IsNull_Zuschlag_Material = 1 AND [Zuschlag_Materi"& _ 
                "al] IS NULL) OR ([Zuschlag_Material] = @Original_Zuschlag_Material)) AND ((@IsNu"& _ 
                "ll_Zuschlag_Lohn = 1 AND [Zuschlag_Lohn] IS NULL) OR ([Zuschlag_Lohn] = @Origina"& _ 
                "l_Zuschlag_Lohn)) AND ((@IsNull_Zuschlag_Sonder = 1 AND [Zuschlag_Sonder] IS NUL"& _ 
                "L) OR ([Zuschlag_Sonder] = @Original_Zuschlag_Sonder)) AND ((@IsNull_Zuschlag_Ma"& _ 
                "terialEK = 1 AND [Zuschlag_MaterialEK] IS NULL) OR ([Zuschlag_MaterialEK] = @Ori"& _ 
                "ginal_Zuschlag_MaterialEK)) AND ((@IsNull_Zuschlag_LohnEK = 1 AND [Zuschlag_Lohn"& _ 
                "EK] IS NULL) OR ([Zuschlag_LohnEK] = @Original_Zuschlag_LohnEK)) AND ((@IsNull_Z"& _ 
                "uschlag_SonderEK = 1 AND [Zuschlag_SonderEK] IS NULL) OR ([Zuschlag_SonderEK] = "& _ 
                "@Original_Zuschlag_SonderEK)) AND ((@IsNull_Abschlag_Material = 1 AND [Abschlag_"& _ 
                "Material] IS NULL) OR ([Abschlag_Material] = @Original_Abschlag_Material)) AND ("& _ 
                "(@IsNull_Abschlag_Lohn = 1 AND [Abschlag_Lohn] IS NULL) OR ([Abschlag_Lohn] = @O"& _ 
                "riginal_Abschlag_Lohn)) AND ((@IsNull_Abschlag_Sonder = 1 AND [Abschlag_Sonder] "& _ 
                "IS NULL) OR ([Abschlag_Sonder] = @Original_Abschlag_Sonder)) AND ((@IsNull_Absch"& _ 
                "lag_MaterialEK = 1 AND [Abschlag_MaterialEK] IS NULL) OR ([Abschlag_MaterialEK] "& _ 
                "= @Original_Abschlag_MaterialEK)) AND ((@IsNull_Abschlag_LohnEK = 1 AND [Abschla"& _ 
                "g_LohnEK] IS NULL) OR ([Abschlag_LohnEK] = @Original_Abschlag_LohnEK)) AND ((@Is"& _ 
                "Null_Abschlag_SonderEK = 1 AND [Abschlag_SonderEK] IS NULL) OR ([Abschlag_Sonder"& _ 
                "EK] = @Original_Abschlag_SonderEK)) AND ((@IsNull_Auslösung = 1 AND [Auslösung] "& _ 
                "IS NULL) OR ([Auslösung] = @Original_Auslösung)) AND ((@IsNull_GemeinkostenProz "& _ 
                "= 1 AND [GemeinkostenProz] IS NULL) OR ([GemeinkostenProz] = @Original_Gemeinkost"& _ 
                "enProz)) AND ((@IsNull_LohnGebKostenProz = 1 AND [LohnGebKostenProz] IS NULL) OR"& _ 
                " ([LohnGebKostenProz] = @Original_LohnGebKostenProz)) AND ((@IsNull_LohnSelbstko"& _ 
                "stenProStd = 1 AND [LohnSelbstkostenProStd] IS NULL) OR ([LohnSelbstkostenProStd]"& _ 
                " = @Original_LohnSelbstkostenProStd)) AND ((@IsNull_Aufschlag_MaterialEK = 1 AND"& _ 
                " [Aufschlag_MaterialEK] IS NULL) OR ([Aufschlag_MaterialEK] = @Original_Aufschla"& _ 
                "g_MaterialEK)) AND ((@IsNull_Aufschlag_SonderEK = 1 AND [Aufschlag_SonderEK] IS "& _ 
                "NULL) OR ([Aufschlag_SonderEK] = @Original_Aufschlag_SonderEK)) AND ((@IsNull_Ge"& _ 
                "ldZuschlag = 1 AND [GeldZuschlag] IS NULL) OR ([GeldZuschlag] = @Original_GeldZu"& _ 
                "schlag)) AND ((@IsNull_GeldAbschlag = 1 AND [GeldAbschlag] IS NULL) OR ([GeldAbs"& _ 
                "chlag] = @Original_GeldAbschlag)) AND ((@IsNull_MaterialNetto_FIX = 1 AND [Mater"& _ 
                "ialNetto_FIX] IS NULL) OR ([MaterialNetto_FIX] = @Original_MaterialNetto_FIX)) A"& _ 
                "ND ((@IsNull_MatAufschlag_FIX = 1 AND [MatAufschlag_FIX] IS NULL) OR ([MatAufsc"& _ 
                "hlag_FIX] = @Original_MatAufschlag_FIX)) AND ((@IsNull_MatZuschlag_FIX = 1 AND ["& _ 
                "MatZuschlag_FIX] IS NULL) OR ([MatZuschlag_FIX] = @Original_MatZuschlag_FIX)) AN"& _ 
                "D ((@IsNull_MatAbschlag_FIX = 1 AND [MatAbschlag_FIX] IS NULL) OR ([MatAbschlag"& _ 
                "_FIX] = @Original_MatAbschlag_FIX)) AND ((@IsNull_MatAufschlagEK_FIX = 1 AND [Ma"& _ 
                "tAufschlagEK_FIX] IS NULL) OR ([MatAufschlagEK_FIX] = @Original_MatAufschlagEK_F"& _ 
                "IX)) AND ((@IsNull_MatZuschlagEK_FIX = 1 AND [MatZuschlagEK_FIX] IS NULL) OR ([M"& _ 
                "atZuschlagEK_FIX] = @Original_MatZuschlagEK_FIX)) AND ((@IsNull_MatAbschlagEK_FI"& _ 
                "X = 1 AND [MatAbschlagEK_FIX] IS NULL) OR ([MatAbschlagEK_FIX] = @Original_MatAb"& _ 
                "schlagEK_FIX)) AND ((@IsNull_LohnMinAnzahl_FIX = 1 AND [LohnMinAnzahl_FIX] IS NU"& _ 
                "LL) OR ([LohnMinAnzahl_FIX] = @Original_LohnMinAnzahl_FIX)) AND ((@IsNull_LohnStd"& _ 
                "Anzahl_FIX = 1 AND [LohnStdAnzahl_FIX] IS NULL) OR ([LohnStdAnzahl_FIX] = @Origi"& _ 
                "nal_LohnStdAnzahl_FIX)) AND ((@IsNull_LohnStdBetragSumme_FIX = 1 AND [LohnStdBet"& _ 
                "ragSumme_FIX] IS NULL) OR ([LohnStdBetragSumme_FIX] = @Original_LohnStdBetragSum"& _ 
                "me_FIX)) AND ((@IsNull_LohnZuschlagSumme_FIX = 1 AND [LohnZuschlagSumme_FIX] IS "& _ 
                "NULL) OR ([LohnZuschlagSumme_FIX] = @Original_LohnZuschlagSumme_FIX)) AND ((@IsN"& _ 
                "ull_LohnAbschlagSumme_FIX = 1 AND [LohnAbschlagSumme_FIX] IS NULL) OR ([LohnAbsc"& _ 
                "hlagSumme_FIX] = @Original_LohnAbschlagSumme_FIX)) AND ((@IsNull_LohnZuschlagSum"& _ 
                "meEK_FIX = 1 AND [LohnZuschlagSummeEK_FIX] IS NULL) OR ([LohnZuschlagSummeEK_FIX"& _ 
                "] = @Original_LohnZuschlagSummeEK_FIX)) AND ((@IsNull_LohnAbschlagSummeEK_FIX = "& _ 
                "1 AND [LohnAbschlagSummeEK_FIX] IS NULL) OR ([LohnAbschlagSummeEK_FIX] = @Origin"& _ 
                "al_LohnAbschlagSummeEK_FIX)) AND ((@IsNull_LohnNettoBetrag_FIX = 1 AND [LohnNetto"& _ 
                "Betrag_FIX] IS NULL) OR ([LohnNettoBetrag_FIX] = @Original_LohnNettoBetrag_FIX))"& _ 
                " AND ((@IsNull_MontageProMinSumme_FIX = 1 AND [MontageProMinSumme_FIX] IS NULL) O"& _ 
                "R ([MontageProMinSumme_FIX] = @Original_MontageProMinSumme_FIX)) AND ((@IsNull_O"& _ 
                "hneKalk_FIX = 1 AND [OhneKalk_FIX] IS NULL) OR ([OhneKalk_FIX] = @Original_OhneK"& _ 
                "alk_FIX)) AND ((@IsNull_OhneKalkAufschlag_FIX = 1 AND [OhneKalkAufschlag_FIX] IS"& _ 
                " NULL) OR ([OhneKalkAufschlag_FIX] = @Original_OhneKalkAufschlag_FIX)) AND ((@Is"& _ 
                "Null_OhneKalkZuschlag_FIX = 1 AND [OhneKalkZuschlag_FIX] IS NULL) OR ([OhneKalkZ"& _ 
                "uschlag_FIX] = @Original_OhneKalkZuschlag_FIX)) AND ((@IsNull_OhneKalkAbschlag_F"& _ 
                "IX = 1 AND [OhneKalkAbschlag_FIX] IS NULL) OR ([OhneKalkAbschlag_FIX] = @Origina"& _ 
                "l_OhneKalkAbschlag_FIX)) AND ((@IsNull_OhneKalkAufschlagEK_FIX = 1 AND [OhneKalk"& _ 
                "AufschlagEK_FIX] IS NULL) OR ([OhneKalkAufschlagEK_FIX] = @Original_OhneKalkAufs"& _ 
                "chlagEK_FIX)) AND ((@IsNull_OhneKalkZuschlagEK_FIX = 1 AND [OhneKalkZuschlagEK_F"& _ 
                "IX] IS NULL) OR ([OhneKalkZuschlagEK_FIX] = @Original_OhneKalkZuschlagEK_FIX)) A"& _ 
                "ND ((@IsNull_OhneKalkAbschlagEK_FIX = 1 AND [OhneKalkAbschlagEK_FIX] IS NULL) OR"& _ 
                " ([OhneKalkAbschlagEK_FIX] = @Original_OhneKalkAbschlagEK_FIX)) AND ((@IsNull_Ma"& _ 
                "terialAufschlagsMulti_FIX = 1 AND [MaterialAufschlagsMulti_FIX] IS NULL) OR ([Ma"& _ 
                "terialAufschlagsMulti_FIX] = @Original_MaterialAufschlagsMulti_FIX)) AND ((@IsNu"& _ 
                "ll_Leih_Netto = 1 AND [Leih_Netto] IS NULL) OR ([Leih_Netto] = @Original_Leih_Ne"& _ 
                "tto)) AND ((@IsNull_Leih_Brutto = 1 AND [Leih_Brutto] IS NULL) OR ([Leih_Brutto]"& _ 
                " = @Original_Leih_Brutto)) AND ((@IsNull_Leih_Aufschlag = 1 AND [Leih_Aufschlag]"& _ 
                " IS NULL) OR ([Leih_Aufschlag] = @Original_Leih_Aufschlag)) AND ((@IsNull_Leih_Z"& _ 
                "uschlag = 1 AND [Leih_Zuschlag] IS NULL) OR ([Leih_Zuschlag] = @Original_Leih_Zu"& _ 
                "schlag)) AND ((@IsNull_Leih_Abschlag = 1 AND [Leih_Abschlag] IS NULL) OR ([Leih_"& _ 
                "Abschlag] = @Original_Leih_Abschlag)) AND ((@IsNull_DB = 1 AND [DB] IS NULL) OR "& _ 
                "([DB] = @Original_DB)) AND ((@IsNull_DB_Std = 1 AND [DB_Std] IS NULL) OR ([DB_St"& _ 
                "d] = @Original_DB_Std)) AND ((@IsNull_LohnStdBetrag = 1 AND [LohnStdBetrag] IS N"& _ 
                "ULL) OR ([LohnStdBetrag] = @Original_LohnStdBetrag)) AND ((@IsNull_MontageKostenP"& _ 
                "roMin = 1 AND [MontageKostenProMin] IS NULL) OR ([MontageKostenProMin] = @Origina"& _ 
                "l_MontageKostenProMin)) AND ((@IsNull_AnzahlLohnMinuten = 1 AND [AnzahlLohnMinut"& _ 
                "en] IS NULL) OR ([AnzahlLohnMinuten] = @Original_AnzahlLohnMinuten)) AND ((@IsNu"& _ 
                "ll_AnzahlLohnStd = 1 AND [AnzahlLohnStd] IS NULL) OR ([AnzahlLohnStd] = @Origina"& _ 
                "l_AnzahlLohnStd)) AND ((@IsNull_LohnNettoBetrag = 1 AND [LohnNettoBetrag] IS NUL"& _ 
                "L) OR ([LohnNettoBetrag] = @Original_LohnNettoBetrag)) AND ((@IsNull_SonderBetra"& _ 
                "g = 1 AND [SonderBetrag] IS NULL) OR ([SonderBetrag] = @Original_SonderBetrag)) "& _ 
                "AND ((@IsNull_KalkMaterial = 1 AND [KalkMaterial] IS NULL) OR ([KalkMaterial] = "& _ 
                "@Original_KalkMaterial)) AND ((@IsNull_Gemeinkosten = 1 AND [Gemeinkosten] IS NU"& _ 
                "LL) OR ([Gemeinkosten] = @Original_Gemeinkosten)) AND ((@IsNull_LohnGebKosten = "& _ 
                "1 AND [LohnGebKosten] IS NULL) OR ([LohnGebKosten] = @Original_LohnGebKosten)) A"& _ 
                "ND ((@IsNull_Endbetrag_Netto = 1 AND [Endbetrag_Netto] IS NULL) OR ([Endbetrag_N"& _ 
                "etto] = @Original_Endbetrag_Netto)) AND ((@IsNull_Endbetrag_Brutto = 1 AND [Endb"& _ 
                "etrag_Brutto] IS NULL) OR ([Endbetrag_Brutto] = @Original_Endbetrag_Brutto)) AND"& _ 
                " ((@IsNull_KalkDatum = 1 AND [KalkDatum] IS NULL) OR ([KalkDatum] = @Original_Ka"& _ 
                "lkDatum)) AND ((@IsNull_Benutzer = 1 AND [Benutzer] IS NULL) OR ([Benutzer] = @O"& _ 
                "riginal_Benutzer)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AuftragNr, SonstKey, Status, MengeAusAufmaß, Netto_Material, "& _ 
                "Netto_Lohn, Netto_Sonder, Aufschlag_Material, Aufschlag_Lohn, Aufschlag_Sonder, "& _ 
                "Zuschlag_Material, Zuschlag_Lohn, Zuschlag_Sonder, Zuschlag_MaterialEK, Zuschlag"& _ 
                "_LohnEK, Zuschlag_SonderEK, Abschlag_Material, Abschlag_Lohn, Abschlag_Sonder, A"& _ 
                "bschlag_MaterialEK, Abschlag_LohnEK, Abschlag_SonderEK, Auslösung, GemeinkostenP"& _ 
                "roz, LohnGebKostenProz, LohnSelbstkostenProStd, Aufschlag_MaterialEK, Aufschlag_"& _ 
                "SonderEK, GeldZuschlag, GeldAbschlag, MaterialNetto_FIX, MatAufschlag_FIX, MatZu"& _ 
                "schlag_FIX, MatAbschlag_FIX, MatAufschlagEK_FIX, MatZuschlagEK_FIX, MatAbschlagE"& _ 
                "K_FIX, LohnMinAnzahl_FIX, LohnStdAnzahl_FIX, LohnStdBetragSumme_FIX, LohnZuschla"& _ 
                "gSumme_FIX, LohnAbschlagSumme_FIX, LohnZuschlagSummeEK_FIX, LohnAbschlagSummeEK_"& _ 
                "FIX, LohnNettoBetrag_FIX, MontageProMinSumme_FIX, OhneKalk_FIX, OhneKalkAufschla"& _ 
                "g_FIX, OhneKalkZuschlag_FIX, OhneKalkAbschlag_FIX, OhneKalkAufschlagEK_FIX, Ohne"& _ 
                "KalkZuschlagEK_FIX, OhneKalkAbschlagEK_FIX, MaterialAufschlagsMulti_FIX, Leih_Ne"& _ 
                "tto, Leih_Brutto, Leih_Aufschlag, Leih_Zuschlag, Leih_Abschlag, DB, DB_Std, Lohn"& _ 
                "StdBetrag, MontageKostenProMin, AnzahlLohnMinuten, AnzahlLohnStd, LohnNettoBetra"& _ 
                "g, SonderBetrag, KalkMaterial, Gemeinkosten, LohnGebKosten, Endbetrag_Netto, Endb"& _ 
                "etrag_Brutto, KalkDatum, Benutzer FROM Auftrag_Kalkulations_Ergebnisse WHERE (Au"& _ 
                "ftragNr = @AuftragNr) AND (MengeAusAufmaß = @MengeAusAufmaß) AND (SonstKey = @So"& _ 
                "nstKey) AND (Status = @Status)"
            ' The update and its SELECT run as one batch, so the reread happens in the same round
            ' trip as the write.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            ' The first 74 update parameters mirror the insert parameters name for name, all
            ' reading DataRowVersion.Current. They feed the SET list, and the four key parameters
            ' also feed the WHERE clause of the trailing SELECT.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @MengeAusAufmaß (Current) is distinct from @Original_MengeAusAufmaß further down.
            ' Changing MengeAusAufmaß from False to True in the DataRow sends True here and False
            ' there, so the row is found under False and stored as True.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' From here, each non-key Current parameter has a pair later in the list, @IsNull_X
            ' and @Original_X. Both members of the pair read the same source column, but from the
            ' Original version.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Netto_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_LohnEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zuschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Material", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Lohn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Sonder", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_LohnEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Auslösung appears three times in the update text, as @Auslösung, @IsNull_Auslösung
            ' and @Original_Auslösung. Each needs its own parameter with the identical ö spelling.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auslösung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auslösung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GemeinkostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenProz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGebKostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKostenProz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnSelbstkostenProStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnSelbstkostenProStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_MaterialEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Aufschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_SonderEK", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GeldZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldZuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GeldAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldAbschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialNetto_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialNetto_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnMinAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinAnzahl_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdAnzahl_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdBetragSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetragSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnZuschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnAbschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnZuschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnAbschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnNettoBetrag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageProMinSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinSumme_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalk_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalk_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlag_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OhneKalkAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlagEK_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaterialAufschlagsMulti_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialAufschlagsMulti_FIX", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Aufschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Aufschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Zuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Zuschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Leih_Abschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Abschlag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DB", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DB_Std", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB_Std", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnStdBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MontageKostenProMin", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageKostenProMin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlLohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnMinuten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlLohnStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnStd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnNettoBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SonderBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonderBetrag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkMaterial", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkMaterial", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gemeinkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LohnGebKosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKosten", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Endbetrag_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Netto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Endbetrag_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Brutto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @KalkDatum (Current) is the value that gets stored. Its Original counterpart near
            ' the end of the list is the value that must still be in the table for the update to
            ' match.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KalkDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' @Benutzer is the last Current parameter and completes the 74 SET values. The four
            ' Original key parameters follow without IsNull partners.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Benutzer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Benutzer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Key columns are compared with plain equality, never through an IsNull test, so the
            ' update finds only rows whose original key values are all non-null. A row that was
            ' added and then edited before saving is still in the Added state, so it goes through
            ' the insert command instead.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonstKey", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonstKey", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Status", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Status", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' @Original_MengeAusAufmaß is the last key parameter. Together the four Original key
            ' parameters tie the WHERE clause to the row as it was loaded, whatever key edits the
            ' SET list applies.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MengeAusAufmaß", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MengeAusAufmaß", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' IsNull parameters have the null-mapping flag set to true, so the adapter sends 1
            ' when the row's Original value of the source column is DBNull and 0 otherwise; hence
            ' type Int, not Float. Trace: an Original Netto_Material of DBNull gives
            ' @IsNull_Netto_Material = 1 and @Original_Netto_Material = NULL, so only the IS NULL
            ' branch can match. An Original of 12.5 gives 0 and 12.5, so only Netto_Material =
            ' 12.5 can match.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Netto_Material", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Material", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' @Original_Netto_Material carries the loaded value itself. When that value is NULL
            ' the equality branch is never true, so the separate IsNull parameter is what keeps a
            ' still-NULL column from blocking the update.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Netto_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Material", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The same pattern repeats for Netto_Lohn and every following column: one IsNull
            ' parameter, then one Original parameter, 70 pairs in all. They follow the order of
            ' the WHERE conditions, although binding by name makes that order irrelevant.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Netto_Lohn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Lohn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Netto_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Lohn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Netto_Sonder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Sonder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Netto_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Netto_Sonder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Aufschlag_Material", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Material", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Material", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Aufschlag_Lohn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Lohn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Lohn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Aufschlag_Sonder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Sonder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_Sonder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_Material", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Material", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Material", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_Lohn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Lohn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Lohn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_Sonder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Sonder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_Sonder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_MaterialEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_LohnEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_LohnEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_LohnEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zuschlag_SonderEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_SonderEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zuschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zuschlag_SonderEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' The check compares values, not a version stamp. If another session changes
            ' Abschlag_Material and later restores the loaded value, the update still matches and
            ' overwrites the whole row.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_Material", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Material", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_Material", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Material", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_Lohn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Lohn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_Lohn", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Lohn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_Sonder", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Sonder", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_Sonder", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_Sonder", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_MaterialEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_LohnEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_LohnEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_LohnEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_LohnEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Abschlag_SonderEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_SonderEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Abschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abschlag_SonderEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Auslösung", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auslösung", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Auslösung", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auslösung", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GemeinkostenProz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenProz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GemeinkostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GemeinkostenProz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnGebKostenProz", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKostenProz", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnGebKostenProz", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKostenProz", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnSelbstkostenProStd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnSelbstkostenProStd", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnSelbstkostenProStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnSelbstkostenProStd", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Aufschlag_MaterialEK and Aufschlag_SonderEK are checked here, after
            ' LohnSelbstkostenProStd, matching their place in the SET list and in the WHERE text.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Aufschlag_MaterialEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufschlag_MaterialEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_MaterialEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Aufschlag_SonderEK", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_SonderEK", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Aufschlag_SonderEK", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Aufschlag_SonderEK", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GeldZuschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldZuschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GeldZuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldZuschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_GeldAbschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldAbschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GeldAbschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GeldAbschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' MaterialNetto_FIX starts the 24 _FIX pairs. A _FIX value changed by another session
            ' blocks this row's update just as a change to any plain column does.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaterialNetto_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialNetto_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaterialNetto_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialNetto_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatAufschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatZuschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatAbschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatAufschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAufschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatZuschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatZuschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MatAbschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MatAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MatAbschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnMinAnzahl_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinAnzahl_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnMinAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnMinAnzahl_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnStdAnzahl_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdAnzahl_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnStdAnzahl_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdAnzahl_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnStdBetragSumme_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetragSumme_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnStdBetragSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetragSumme_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnZuschlagSumme_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSumme_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnZuschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSumme_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnAbschlagSumme_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSumme_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnAbschlagSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSumme_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnZuschlagSummeEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnZuschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnZuschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnAbschlagSummeEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnAbschlagSummeEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnAbschlagSummeEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnNettoBetrag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnNettoBetrag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MontageProMinSumme_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinSumme_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MontageProMinSumme_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageProMinSumme_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Removing a column from the concurrency check means deleting its condition from the
            ' WHERE text and both of its parameters here. Deleting only the parameters leaves
            ' undeclared variables and the statement fails. Deleting only the condition leaves
            ' unused parameters that do no harm.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalk_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalk_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalk_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalk_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkAufschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkAufschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkZuschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkZuschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkAbschlag_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlag_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkAbschlag_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlag_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkAufschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkAufschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAufschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkZuschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkZuschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkZuschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_OhneKalkAbschlagEK_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlagEK_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OhneKalkAbschlagEK_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "OhneKalkAbschlagEK_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MaterialAufschlagsMulti_FIX", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialAufschlagsMulti_FIX", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MaterialAufschlagsMulti_FIX", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaterialAufschlagsMulti_FIX", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Leih_Netto begins the five Leih pairs. Because SET writes every Current value, a row
            ' that passes the check has all its columns replaced at once; the statement does not
            ' write only the columns that changed.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Leih_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Netto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Leih_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Netto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Leih_Brutto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Brutto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Leih_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Brutto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Leih_Aufschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Aufschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Leih_Aufschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Aufschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Leih_Zuschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Zuschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Leih_Zuschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Zuschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Leih_Abschlag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Abschlag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Leih_Abschlag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Leih_Abschlag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DB", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DB", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_DB_Std", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB_Std", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DB_Std", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DB_Std", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnStdBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnStdBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnStdBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MontageKostenProMin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageKostenProMin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MontageKostenProMin", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MontageKostenProMin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzahlLohnMinuten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnMinuten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzahlLohnMinuten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnMinuten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' AnzahlLohnStd is checked independently of AnzahlLohnMinuten. A concurrent change to
            ' either one alone is enough to make the update affect zero rows.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_AnzahlLohnStd", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnStd", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AnzahlLohnStd", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlLohnStd", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnNettoBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnNettoBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnNettoBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_SonderBetrag", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonderBetrag", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SonderBetrag", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SonderBetrag", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KalkMaterial", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkMaterial", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KalkMaterial", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkMaterial", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Gemeinkosten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gemeinkosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gemeinkosten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LohnGebKosten", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKosten", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LohnGebKosten", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LohnGebKosten", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Endbetrag_Netto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Netto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Endbetrag_Netto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Netto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Endbetrag_Brutto's pair is the last float pair. After an earlier update has
            ' refreshed the row through the trailing SELECT, these Original values are the
            ' server's values, so the next check compares against what is actually stored.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Endbetrag_Brutto", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Brutto", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Endbetrag_Brutto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Endbetrag_Brutto", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' @IsNull_KalkDatum is an Int like every IsNull parameter, even though the column is a
            ' date, because only the 0/1 indicator is sent. The following @Original_KalkDatum is
            ' the only Original parameter of type DateTime.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_KalkDatum", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkDatum", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_KalkDatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KalkDatum", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' @IsNull_Benutzer and @Original_Benutzer close the list: 74 Current parameters, 4
            ' Original key parameters and 70 IsNull/Original pairs, 218 in all. The Benutzer
            ' equality follows the server collation, so under a case-insensitive collation a value
            ' differing only in case still matches.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Benutzer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Benutzer", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            ' The Original Benutzer compared here comes from the last load or refresh. After a
            ' successful update, AcceptChanges runs, and the Current values sent in this command
            ' become the Original values checked by the next one.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Benutzer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Benutzer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
    End Class
    
End Namespace
