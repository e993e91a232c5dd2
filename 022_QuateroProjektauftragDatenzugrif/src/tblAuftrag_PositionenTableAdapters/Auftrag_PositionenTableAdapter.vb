' Reads order position rows from the Auftrag_Positionen table of a SQL Server database into the
' typed Auftrag_PositionenDataTable. InitConnection builds a SqlConnection from the DBConnect
' setting, and InitCommandCollection prepares eight parameterised SQL commands for it. Each public
' method picks one of those commands by its array index and installs it as the adapter's
' SelectCommand. It then copies its arguments into the command's parameters by position and runs
' DataAdapter.Fill. The Fill methods load into a table the caller supplies and return a row count,
' while the GetData methods return a newly created table. The adapter and the command objects are
' shared by all methods, so each call overwrites the SelectCommand and parameter values left by
' the previous one, and calls on one instance must not overlap.
Imports System.Data.SqlClient
Namespace tblAuftrag_PositionenTableAdapters
    
    Partial Public Class Auftrag_PositionenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Created by InitConnection, which only sets its connection string and does not open it;
        ''' DataAdapter.Fill opens a closed connection for the duration of a fill and closes it
        ''' again afterwards.
        ''' </summary>
        Private _connection As SqlConnection
        
        ''' <summary>
        ''' Prepared commands in slots 0 to 7. The public methods address them by these fixed
        ''' indexes and set their parameters by position, so a command's slot and the order of its
        ''' Add calls must stay as InitCommandCollection sets them.
        ''' </summary>
        Private _commandCollection() As SqlCommand
        
        ''' <summary>
        ''' Creates the connection object with the DBConnect application setting as its connection
        ''' string; a wrong setting only shows up when a command first tries to open the connection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New System.Data.SqlClient.SqlConnection()
            ' The setting is read once, here; changing it later does not affect this connection
            ' object unless InitConnection runs again.
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        ''' <summary>
        ''' Builds all eight commands in one pass. Slots 0, 4, 5, 6 and 7 are the queries used by
        ''' the public methods below; slot 1 counts rows and slots 2 and 3 delete rows. Column lists
        ''' are written out explicitly, and DataAdapter.Fill maps result columns to table columns by
        ''' name, so the different column order in slot 0 and slot 4 does not matter, but a renamed
        ''' or added column has to be changed in every SELECT statement.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' A VB array declared with upper bound 7 has eight elements, matching slots 0 through
            ' 7 assigned below.
            Me._commandCollection = New System.Data.SqlClient.SqlCommand(7) {}
            Me._commandCollection(0) = New System.Data.SqlClient.SqlCommand()
            ' Each command is attached to Connection as the collection is built, so all of them
            ' run against the same database settings.
            Me._commandCollection(0).Connection = Me.Connection
            ' Slot 0: every row of the table, with no WHERE and no ORDER BY, so row order is
            ' whatever the server returns. The embedded carriage return and line feed characters
            ' only lay out the SQL text.
            Me._commandCollection(0).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, E" & _
                "PANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Kurz6, K" & _
                "urz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, " & _
                "Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, PO" & _
                "SSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTS" & _
                "YST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, " & _
                "PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         LohngebKosten, Art" & _
                "ikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter,"& _
                " MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzah" & _
                "l, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, P" & _
                "aketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, P" & _
                "reisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         BisLfdZaehler, Kennung, Zu" & _
                "schlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Materia" & _
                "l, Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, Ausblenden"& _
                ", " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnte" & _
                "rPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK" & _
                ", Zu_Fremd_EK, LfdNrTmp, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         TmpFormatZahl, LieferMontierenText, Zeitmark" & _
                "e, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Auftrag_"& _
                "Positionen"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
            Me._commandCollection(1) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' Slot 1: counts an order's rows that have a nonzero MengeAufmass and a ZeilenTyp
            ' outside 10 to 40. BETWEEN is inclusive, so rows with ZeilenTyp 10 or 40 are left out
            ' while 9 and 41 are counted. A NULL MengeAufmass or ZeilenTyp makes the condition
            ' unknown, so such rows are not counted either.
            Me._commandCollection(1).CommandText = "SELECT        COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Auftrag_Positionen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE  "& _
                "      (AuftragNr = @AuftragNr) AND (MengeAufmass <> 0) AND (NOT (ZeilenTyp BETWE"& _
                "EN 10 AND 40))"
            Me._commandCollection(1).CommandType = System.Data.CommandType.Text
            ' SqlParameter arguments in order: name, type, size, direction, precision, scale,
            ' source column, row version, source-column null mapping, value and three XML schema
            ' names. Source column and row version only matter when an adapter takes the value
            ' from a DataRow; the methods in this class set Value directly.
            Me._commandCollection(1).Parameters.Add(New System.Data.SqlClient.SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Slot 2: removes all rows of one order in a single statement.
            Me._commandCollection(2).CommandText = "DELETE FROM [Auftrag_Positionen] WHERE ([AuftragNr] = @Original_AuftragNr)"
            Me._commandCollection(2).CommandType = System.Data.CommandType.Text
            ' Original row version means that, when the value is taken from a DataRow, the order
            ' number is used as it was loaded rather than after edits, so a row whose AuftragNr
            ' was changed in memory still matches its stored row.
            Me._commandCollection(2).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            ' Slot 3: deletes the rows that match both AuftragNr and LfdZaehler, the same pair
            ' that slot 7 selects by.
            Me._commandCollection(3).CommandText = "DELETE FROM [dbo].[Auftrag_Positionen] WHERE (([AuftragNr] = @Original_AuftragNr"& _
                ") AND ([LfdZaehler] = @Original_LfdZaehler))"
            Me._commandCollection(3).CommandType = System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            ' Slot 4: all rows of one order, sorted by LfdNummer; used by FillBy and
            ' GetDataByAuftragNr.
            Me._commandCollection(4).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNumme"& _
                "r, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNum"& _
                "mer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, E"& _
                "PANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler,"& _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, KENNWO"& _
                "RT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, KalkI"& _
                "stOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kur"& _
                "z5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehle"& _
                "r, LieferMontierenText, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebK"& _
                "osten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl"& _
                ", Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMeng"& _
                "e, PaketPreis, PaketPreisLohn, PaketPreisMat, Para35Anteil, Posi, PreisInfoArt, P"& _
                "reisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, ST"& _
                "LNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB,"& _
                " VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS"& _
                ", ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lo"& _
                "hn_EK, Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides"& _
                ", ZuschlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Positionen WHERE (Auftr"& _
                "agNr = @AuftragNr) ORDER BY LfdNummer"
            Me._commandCollection(4).CommandType = System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New System.Data.SqlClient.SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            ' Slot 5: an order's rows with a given HKZ and BestellNummer, sorted by LfdNummer. The
            ' OR clause lets a @AuftragNr value of '' skip the order filter, so the same statement
            ' also searches across all orders. HKZ and BestellNummer are always compared with =,
            ' so they never act as wildcards.
            Me._commandCollection(5).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, E" & _
                "PANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Kurz6, K" & _
                "urz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, " & _
                "Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, PO" & _
                "SSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTS" & _
                "YST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, " & _
                "PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         LohngebKosten, Art" & _
                "ikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter,"& _
                " MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzah" & _
                "l, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, P" & _
                "aketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, P" & _
                "reisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         BisLfdZaehler, Kennung, Zu" & _
                "schlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Materia" & _
                "l, Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, Ausblenden"& _
                ", " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnte" & _
                "rPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK" & _
                ", Zu_Fremd_EK, LfdNrTmp, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         TmpFormatZahl, LieferMontierenText, Zeitmark" & _
                "e, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Auftrag_"& _
                "Positionen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             "& _
                "            @AuftragNr = '') AND (HKZ = @HKZ) AND (BestellNummer = @BestellNu"& _
                "mmer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdNummer"
            Me._commandCollection(5).CommandType = System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New System.Data.SqlClient.SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New System.Data.SqlClient.SqlParameter("@HKZ", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, 0, 0, "HKZ", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New System.Data.SqlClient.SqlParameter("@BestellNummer", System.Data.SqlDbType.VarChar, 15, System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            ' Slot 6: an order's rows whose LfdNummer lies between two bounds, both inclusive,
            ' sorted by LfdNummer.
            Me._commandCollection(6).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, E" & _
                "PANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Kurz6, K" & _
                "urz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, " & _
                "Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, PO" & _
                "SSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTS" & _
                "YST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, " & _
                "PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         LohngebKosten, Art" & _
                "ikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter,"& _
                " MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzah" & _
                "l, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, P" & _
                "aketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, P" & _
                "reisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         BisLfdZaehler, Kennung, Zu" & _
                "schlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Materia" & _
                "l, Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, KalkIstOK, Ausblenden"& _
                ", " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnte" & _
                "rPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK" & _
                ", Zu_Fremd_EK, LfdNrTmp, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         TmpFormatZahl, LieferMontierenText, Zeitmark" & _
                "e, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Auftrag_"& _
                "Positionen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr) AND (LfdNummer BETWEEN @VonLf" & _
                "dNummer AND @BisLfdNummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdNummer"
            Me._commandCollection(6).CommandType = System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New System.Data.SqlClient.SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Both bounds are sent as VarChar strings of up to 12 characters. If LfdNummer is
            ' compared as text, order is by characters, not numeric value: with bounds '1' and
            ' '2', the values '10' and '150' fall inside while '3' does not.
            Me._commandCollection(6).Parameters.Add(New System.Data.SqlClient.SqlParameter("@VonLfdNummer", System.Data.SqlDbType.VarChar, 12, System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New System.Data.SqlClient.SqlParameter("@BisLfdNummer", System.Data.SqlDbType.VarChar, 12, System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7) = New System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            ' Slot 7: the rows with one AuftragNr and one LfdZaehler, without ORDER BY; used by
            ' FillByLfdZaehler and GetDataByLfdZaehler.
            Me._commandCollection(7).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNumme"& _
                "r, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNum"& _
                "mer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, E"& _
                "PANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler,"& _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, KENNWO"& _
                "RT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, KalkI"& _
                "stOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kur"& _
                "z5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehle"& _
                "r, LieferMontierenText, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebK"& _
                "osten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl"& _
                ", Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMeng"& _
                "e, PaketPreis, PaketPreisLohn, PaketPreisMat, Para35Anteil, Posi, PreisInfoArt, P"& _
                "reisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, ST"& _
                "LNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB,"& _
                " VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS"& _
                ", ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lo"& _
                "hn_EK, Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides"& _
                ", ZuschlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Positionen WHERE (Auftr"& _
                "agNr = @AuftragNr) AND (LfdZaehler = @LfdZaehler)"
            Me._commandCollection(7).CommandType = System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New System.Data.SqlClient.SqlParameter("@AuftragNr", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LfdZaehler", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        ''' <summary>
        ''' Loads the whole table through slot 0 into the caller's table and returns the count that
        ''' DataAdapter.Fill reports, which is the number of rows added or refreshed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable) As Integer
            ' SelectCommand has to be set on every call because the adapter is shared with the
            ' other methods and still holds whichever command ran last.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' With ClearBeforeFill true, the table is emptied first so only the new result
            ' remains. Otherwise fetched rows are added to the existing ones, and whether a
            ' fetched row replaces an existing row depends on the table having a primary key.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Fill opens the connection if it is closed and closes it again afterwards; a
            ' connection that was already open is left open.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Runs the same query as Fill but into a new table, so ClearBeforeFill plays no part and
        ''' no row count is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblAuftrag_Positionen.Auftrag_PositionenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A fresh table leaves any table filled earlier untouched.
            Dim dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable = New tblAuftrag_Positionen.Auftrag_PositionenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Loads one order's rows, sorted by LfdNummer, through slot 4 into the caller's table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable, ByVal AuftragNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            ' Nothing is rejected before any query runs; sent as NULL, the condition AuftragNr =
            ' NULL is never true and would return nothing anyway. The adapter already holds slot 4
            ' at this point, even if the exception is thrown.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                ' Parameters(0) is @AuftragNr because it is the only parameter added to slot 4.
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The count is 0 when the order has no rows.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns one order's rows in a new table, using slot 4 and the same null check as FillBy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag_Positionen.Auftrag_PositionenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable = New tblAuftrag_Positionen.Auftrag_PositionenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_HKZ_BestNr(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable, ByVal AuftragNr As String, ByVal HKZ As String, ByVal BestellNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            ' Only AuftragNr is checked for Nothing. A value of '' passes this check and, through
            ' the OR clause in slot 5, searches every order.
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            ' Nothing for HKZ is sent as DBNull. Under SQL Server's default null handling, HKZ =
            ' NULL is never true, so the call then returns no rows, even for rows whose HKZ is
            ' NULL.
            If (HKZ Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(HKZ,String)
            End If
            ' BestellNummer follows the same rule: Nothing yields an empty result rather than
            ' dropping the filter.
            If (BestellNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BestellNummer,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Same parameters and null rules as FillByAuftragNr_HKZ_BestNr, with the result returned
        ''' in a new table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr_HKZ_BestNr(ByVal AuftragNr As String, ByVal HKZ As String, ByVal BestellNummer As String) As tblAuftrag_Positionen.Auftrag_PositionenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(HKZ,String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BestellNummer,String)
            End If
            Dim dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable = New tblAuftrag_Positionen.Auftrag_PositionenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Fills an order's rows whose LfdNummer lies in an inclusive range, through slot 6, sorted
        ''' by LfdNummer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_LfdNr(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable, ByVal AuftragNr As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            ' A bound of Nothing is sent as DBNull, and BETWEEN with a NULL bound is never true,
            ' so leaving out either bound returns no rows rather than an open range. Bounds in
            ' reverse order, such as '5' to '2', also match nothing.
            If (VonLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonLfdNummer,String)
            End If
            If (BisLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisLfdNummer,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Same range query and null handling as FillByAuftragNr_LfdNr, with the result returned in
        ''' a new table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr_LfdNr(ByVal AuftragNr As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As tblAuftrag_Positionen.Auftrag_PositionenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (VonLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(VonLfdNummer,String)
            End If
            If (BisLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(BisLfdNummer,String)
            End If
            Dim dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable = New tblAuftrag_Positionen.Auftrag_PositionenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        ''' <summary>
        ''' Fills the rows matching one AuftragNr and one LfdZaehler through slot 7.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByLfdZaehler(ByVal dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable, ByVal AuftragNr As String, ByVal LfdZaehler As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            ' LfdZaehler is an Integer value type and cannot be Nothing, so it needs no null check
            ' and is never sent as DBNull.
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdZaehler,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        ''' <summary>
        ''' Returns the same selection as FillByLfdZaehler in a new table; the table has no rows
        ''' when nothing matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByLfdZaehler(ByVal AuftragNr As String, ByVal LfdZaehler As Integer) As tblAuftrag_Positionen.Auftrag_PositionenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(LfdZaehler,Integer)
            Dim dataTable As tblAuftrag_Positionen.Auftrag_PositionenDataTable = New tblAuftrag_Positionen.Auftrag_PositionenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
