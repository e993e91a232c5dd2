Namespace tblAuftrag_Positionen_RechnungenTableAdapters
    
    Partial Public Class Auftrag_Positionen_RechnungenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(9) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT        COUNT(*) AS Expr1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr) AND (ISNULL(MengeAufmass, 0) <> 0) AND (NOT (ZeilenTyp BETWEEN 10 AND 40)) AND (RechnungNummer = @RechnungNr)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr) AND (RechnungNummer = @RechnungNr)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "DELETE FROM [dbo].[Auftrag_Positionen_Rechnungen] WHERE (([AuftragNr] = @Original_AuftragNr) AND " & _
                "([LfdZaehler] = @Original_LfdZaehler) AND ([RechnungNummer] = @Original_RechnungNummer))"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RechnungNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, " & _
                "ChildsClosed, DataNorm, EINHEIT, EP, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, " & _
                "HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, " & _
                "Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, " & _
                "MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, " & _
                "Para35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, RechnungNummer, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, " & _
                "TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, " & _
                "Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung " & _
                "FROM Auftrag_Positionen_Rechnungen WHERE (AuftragNr = @AuftragNr) AND (RechnungNummer = @RechnungNummer) ORDER BY LfdNummer"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         @AuftragNr = '') AND (HKZ = @HKZ) AND (BestellNummer = @BestellNummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY LfdNummer"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr) AND (RechnungNummer = @RechnungNummer) AND (LfdNummer BETWEEN @VonLfdNummer AND @BisLfdNummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY LfdNummer"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, RechnungNummer, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr) AND (RechnungNummer = @RechnungNummer) AND (LfdNummer BETWEEN @VonLfdNummer AND @BisLfdNummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "ORDER BY LfdNummer"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, " & _
                "ChildsClosed, DataNorm, EINHEIT, EP, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, " & _
                "HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, " & _
                "Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, " & _
                "MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, " & _
                "Para35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, RechnungNummer, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, " & _
                "TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, " & _
                "Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung " & _
                "FROM Auftrag_Positionen_Rechnungen WHERE (AuftragNr = @AuftragNr) AND (RechnungNummer BETWEEN @VonRechNr AND @BisRechNr)"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonRechNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisRechNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(9).Connection = Me.Connection
            Me._commandCollection(9).CommandText = "SELECT        AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         ChildsClosed, DataNorm, EINHEIT, EP, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Para35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, RechnungNummer, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "                         Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "FROM            Auftrag_Positionen_Rechnungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "WHERE        (AuftragNr = @AuftragNr) AND (RechnungNummer = @RechnungNummer) AND (LfdZaehler = @LfdZaehler)"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RechnungNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "RechnungNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
    End Class
    
End Namespace
