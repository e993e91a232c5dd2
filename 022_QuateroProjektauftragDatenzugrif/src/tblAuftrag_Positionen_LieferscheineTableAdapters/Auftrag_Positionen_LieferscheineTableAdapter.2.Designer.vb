Namespace tblAuftrag_Positionen_LieferscheineTableAdapters
    
    Partial Public Class Auftrag_Positionen_LieferscheineTableAdapter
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(6) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ" & _
                "4, MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5," & _
                " EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, A" & _
                "UFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, K" & _
                "NR9, POSTYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, Au" & _
                "ftragsBearbeitungFelder, HKZ, LohnMinuten, PreisProLohnMinute, PreisProStdDurchs" & _
                "chnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, " & _
                "VonAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenB" & _
                "etrag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, Pake" & _
                "tPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, ZuschlagAufLohnMatBeides, Pre" & _
                "isInfoArt, PreisInfoPreis, VonLfdZaehler, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28," & _
                " GaebEP, GaebGB, Zu_Material, Zu_Lohn, LieferscheinNummer, OZ, Zu_Fremd, Zuschlag" & _
                "Gruppe, AuslösungProStd, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GA" & _
                "EB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_L" & _
                "ohn_EK, Zu_Material_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil" & _
                ", KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Auftrag_Positionen_Lieferscheine"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM Auftrag_Positionen_Lieferscheine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr) AND (LieferscheinNummer = @LieferscheinNr)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "DELETE FROM [dbo].[Auftrag_Positionen_Lieferscheine] WHERE (([AuftragNr] = @Origi" & _
                "nal_AuftragNr) AND ([LfdZaehler] = @Original_LfdZaehler) AND ([LieferscheinNumme" & _
                "r] = @Original_LieferscheinNummer))"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer" & _
                ", AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNumm" & _
                "er, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, EP" & _
                "ANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, KENNW" & _
                "ORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, Kalk" & _
                "IstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, K" & _
                "urz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaeh" & _
                "ler, LieferMontierenText, LieferscheinNummer, LohnMinuten, LohnMinutenEigen, Lohn" & _
                "MinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLi" & _
                "eferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POS" & _
                "STAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, Para35Anteil" & _
                ", Posi, PreisInfoArt, Preis" & _
                "InfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, STLNR" & _
                ", StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB, VN" & _
                ", VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, Z" & _
                "USCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_" & _
                "EK, Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, Zu" & _
                "schlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Positionen_Lieferscheine W" & _
                "HERE (AuftragNr = @AuftragNr) AND (LieferscheinNummer = @LieferscheinNummer) ORDE" & _
                "R BY LfdNummer"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer" & _
                ", AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNumm" & _
                "er, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, EP" & _
                "ANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, KENNW" & _
                "ORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, Kalk" & _
                "IstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, K" & _
                "urz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaeh" & _
                "ler, LieferMontierenText, LieferscheinNummer, LohnMinuten, LohnMinutenEigen, Lohn" & _
                "MinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLi" & _
                "eferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POS" & _
                "STAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, Para35Anteil" & _
                ", Posi, PreisInfoArt, Preis" & _
                "InfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, STLNR" & _
                ", StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB, VN" & _
                ", VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, Z" & _
                "USCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_" & _
                "EK, Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, Zu" & _
                "schlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Positionen_Lieferscheine W" & _
                "HERE (AuftragNr = @AuftragNr OR @AuftragNr " & _
                "= '') AND (HKZ = @HKZ) AND (BestellNummer = @BestellNummer) ORDER BY LfdNummer"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT        AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, Artik" & _
                "elNummer, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, Bes" & _
                "tellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Chi" & _
                "ldsClosed, DataNorm, EINHEIT, EP, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL" & _
                "5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkoste" & _
                "n, Gruppe, HKZ, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, K" & _
                "NR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kur" & _
                "z1, Kurz2, Kurz3, Kurz4, Kurz5, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNr" & _
                "Tmp, LfdNummer, LfdZaehler, LieferMontierenText, LieferscheinNummer, LohnMinuten," & _
                " LohnMinutenEigen, LohnMinutenFremd, LohngebKosten, MA, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         " & _
                "MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, NA" & _
                "CHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPrei" & _
                "s, PaketPreisLohn, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PaketPreisMat, Para35Anteil, Posi, PreisInfoArt," & _
                " PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, " & _
                "STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Tm" & _
                "pFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein," & _
                " WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK" & _
                ", Zu_Lohn, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Zu_Material, Zu_Material_EK, ZugangLagerGebucht, Zuschl" & _
                "agAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Au" & _
                "ftrag_Positionen_Lieferscheine" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr) AND (Lieferschein" & _
                "Nummer = @LieferscheinNummer) AND (LfdNummer BETWEEN @VonLfdNummer AND @BisLfdNum" & _
                "mer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdNummer"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer" & _
                ", AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNumm" & _
                "er, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, EP" & _
                "ANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, KENNW" & _
                "ORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, KURZAN, KZFRMENG, Kalk" & _
                "IstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, K" & _
                "urz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaeh" & _
                "ler, LieferMontierenText, LieferscheinNummer, LohnMinuten, LohnMinutenEigen, Lohn" & _
                "MinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLi" & _
                "eferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POS" & _
                "STAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, Para35Anteil" & _
                ", Posi, PreisInfoArt, Preis" & _
                "InfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, STLNR" & _
                ", StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB, VN" & _
                ", VonAufmassBlätter, VonLfdNr, VonLfdZaehler, VonLieferschein, WIEVOR, ZEITANS, Z" & _
                "USCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_" & _
                "EK, Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, Zu" & _
                "schlagGruppe, ZuschlagNormAltEvtlKennung FROM Auftrag_Positionen_Lieferscheine W" & _
                "HERE (AuftragNr = @AuftragNr) AND (LieferscheinNummer = @LieferscheinNummer) AND " & _
                "(LfdZaehler = @LfdZaehler)"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable = New tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBy(ByVal dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable, ByVal AuftragNr As String, ByVal LieferscheinNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LieferscheinNummer,String)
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
        Public Overloads Overridable Function GetDataBy11(ByVal AuftragNr As String, ByVal LieferscheinNummer As String) As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LieferscheinNummer,String)
            End If
            Dim dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable = New tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_HKZ_BestNr(ByVal dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable, ByVal AuftragNr As String, ByVal HKZ As String, ByVal BestellNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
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
        Public Overloads Overridable Function GetDataByAuftragNr_HKZ_BestNr(ByVal AuftragNr As String, ByVal HKZ As String, ByVal BestellNummer As String) As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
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
            Dim dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable = New tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr_LSNr_LfdNr(ByVal dataTable As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable, ByVal AuftragNr As String, ByVal LieferscheinNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LieferscheinNummer,String)
            End If
            If (VonLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(VonLfdNummer,String)
            End If
            If (BisLfdNummer Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(BisLfdNummer,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
    End Class
    
End Namespace
