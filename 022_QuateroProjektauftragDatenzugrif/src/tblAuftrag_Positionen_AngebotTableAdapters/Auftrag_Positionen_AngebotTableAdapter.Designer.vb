Namespace tblAuftrag_Positionen_AngebotTableAdapters
    
    Partial Public Class Auftrag_Positionen_AngebotTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(13) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT COUNT(*) FROM Auftrag_Positionen_Angebot WHERE AuftragNr=@AuftragNr"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "INSERT INTO [dbo].[Auftrag_Positionen_Angebot] ([AuftragNr], [LfdZaehler], [LfdNu" & _
                "mmer], [ZeilenTyp]) VALUES (@AuftragNr, @LfdZaehler, @LfdNummer,@ZeilenTyp);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SELECT AuftragNr, Lf" & _
                "dZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEIT" & _
                "ANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2" & _
                ", Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVG" & _
                "RART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, " & _
                "KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA" & _
                ", NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, LohnMinu" & _
                "ten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, LohngebKosten, A" & _
                "rtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätte" & _
                "r, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAn" & _
                "zahl, ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr" & _
                ", PaketPreis, PaketPreisMat, PaketPreisLohn, PaketMenge, In_Auftrag_Positionen_g" & _
                "emovt, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, Bi" & _
                "sLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, G" & _
                "aebEP, GaebGB, Zu_Material, Zu_Lohn, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungPro" & _
                "Std, KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht" & _
                ", GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu" & _
                "_Lohn_EK, Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenT" & _
                "ext, Zeitmarke, Para35Anteil, KalkManuellNichtOk FROM Auftrag_Positionen_Angebot" & _
                " WHERE (AuftragNr = @AuftragNr) AND (LfdZaehler = @LfdZaehler)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZeilenTyp", Global.System.Data.SqlDbType.SmallInt, 2, Global.System.Data.ParameterDirection.Input, 0, 0, "ZeilenTyp", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "DELETE FROM [Auftrag_Positionen_Angebot] WHERE ([AuftragNr] = @Original_AuftragN" & _
                "r)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "DELETE FROM [dbo].[Auftrag_Positionen_Angebot] WHERE (([AuftragNr] = @Original_Au" & _
                "ftragNr) AND ([LfdZaehler] = @Original_LfdZaehler))"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, False, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdN" & _
                "ummer"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot WHERE (AuftragNr=@AuftragNr OR @AuftragNr='') AND HKZ=" & _
                "@HKZ AND BestellNummer=@BestellNummer"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot WHERE AuftragNr=@AuftragNr AND LfdZaehler=@LfdZaehler"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(8).Connection = Me.Connection
            Me._commandCollection(8).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNumme" & _
                "r, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNum" & _
                "mer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, E" & _
                "PANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, In_Auf" & _
                "trag_Positionen_gemovt, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8" & _
                ", KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString," & _
                " Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext" & _
                ", LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenE" & _
                "igen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmas" & _
                "s, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, P" & _
                "OSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, P" & _
                "ara35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdD" & _
                "urchschnitt, ProzentZuAbschlag, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA" & _
                ", TB, TEXTSYST, TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler" & _
                ", VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu" & _
                "_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, Zu_Material, Zu_Material_EK, ZugangLag" & _
                "erGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKenn" & _
                "ung FROM Auftrag_Positionen_Angebot WHERE (AuftragNr = @AuftragNr) AND (NACHTRKZ" & _
                " = @NACHTRKZ) ORDER BY LfdNummer"
            Me._commandCollection(8).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(8).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(9).Connection = Me.Connection
            Me._commandCollection(9).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr) A" & _
                "ND (NACHTRKZ = @NACHTRKZ) AND (LfdNummer BETWEEN @VonLfdNummer AND @BisLfdNummer" & _
                ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdNummer"
            Me._commandCollection(9).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(9).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(10).Connection = Me.Connection
            Me._commandCollection(10).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4," & _
                " MENGE, EINHEIT, EP, ZEITANS, EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, " & _
                "EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kurz5, Ku" & _
                "rz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, P" & _
                "AUSCH, Posi, STLNR, VN, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POS" & _
                "TYP, POSSTAT, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFR" & _
                "MENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, L" & _
                "ohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Lo" & _
                "hngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, Vo" & _
                "nAufmassBlätter, MengeLieferschein, VonLieferschein, DataNorm, Multi, StundenBet" & _
                "rag, StundenAnzahl, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         ProzentZuAbschlag, Langtext, Artikel" & _
                "Auswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLoh" & _
                "n, PaketMenge, In_Auftrag_Positionen_gemovt, ZuschlagAufLohnMatBeides, PreisInfo" & _
                "Art, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         PreisInfoPreis, VonLfdZaehler, BisLfdZaehler, Kennung, ZuschlagNormAltEv" & _
                "tlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, OZ" & _
                ", Zu_Fremd, ZuschlagGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AuslösungProStd, KalkIstOK, Ausbl" & _
                "enden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUn" & _
                "terPos, LohnMinutenEigen, LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
                " Zu_Material_EK, Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeit" & _
                "marke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, MWSTID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            " & _
                "Auftrag_Positionen_Angebot" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (AuftragNr = @AuftragNr) A" & _
                "ND (NACHTRKZ = @NACHTRKZ) AND (Zeitmarke > @MaxZeitmarke)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY LfdNummer"
            Me._commandCollection(10).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(10).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxZeitmarke", Global.System.Data.SqlDbType.Timestamp, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(11) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(11).Connection = Me.Connection
            Me._commandCollection(11).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNumme" & _
                "r, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNum" & _
                "mer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, E" & _
                "PANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, In_Auf" & _
                "trag_Positionen_gemovt, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8" & _
                ", KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString," & _
                " Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext" & _
                ", LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenE" & _
                "igen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmas" & _
                "s, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, P" & _
                "OSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, P" & _
                "ara35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdD" & _
                "urchschnitt, ProzentZuAbschlag, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA" & _
                ", TB, TEXTSYST, TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler" & _
                ", VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu" & _
                "_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, Zu_Material, Zu_Material_EK, ZugangLag" & _
                "erGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKenn" & _
                "ung FROM Auftrag_Positionen_Angebot WHERE (AuftragNr = @AuftragNr) AND (LfdZaehl" & _
                "er = @LfdZaehler)"
            Me._commandCollection(11).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(11).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(11).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(12) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(12).Connection = Me.Connection
            Me._commandCollection(12).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNumme" & _
                "r, AuftragNr, AuftragsBearbeitungFelder, Ausblenden, AuslösungProStd, BestellNum" & _
                "mer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, E" & _
                "PANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler," & _
                " GAEB_FrMenge, GP, GaebEP, GaebGB, Gemeinkosten, Gruppe, HKZ, HatUnterPos, In_Auf" & _
                "trag_Positionen_gemovt, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8" & _
                ", KNR9, KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString," & _
                " Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, LVGRART, Langtext" & _
                ", LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenE" & _
                "igen, LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmas" & _
                "s, MengeLieferschein, MinutenWahl, Multi, NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, P" & _
                "OSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, P" & _
                "ara35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdD" & _
                "urchschnitt, ProzentZuAbschlag, STLNR, StundenAnzahl, StundenBetrag, Suchwort, TA" & _
                ", TB, TEXTSYST, TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler" & _
                ", VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu" & _
                "_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, Zu_Material, Zu_Material_EK, ZugangLag" & _
                "erGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKenn" & _
                "ung FROM Auftrag_Positionen_Angebot WHERE (AuftragNr = @AuftragNr) ORDER BY LfdN" & _
                "ummer"
            Me._commandCollection(12).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(12).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(13) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(13).Connection = Me.Connection
            Me._commandCollection(13).CommandText = "SELECT MAX(Zeitmarke) FROM Auftrag_Positionen_Angebot WHERE AuftragNr=@AuftragNr" & _
                " AND NACHTRKZ=@NACHTRKZ"
            Me._commandCollection(13).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(13).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
            Me._commandCollection(13).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NACHTRKZ", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, "NACHTRKZ", Global.System.Data.DataRowVersion.Current, False, Nothing, "", "", ""))
        End Sub
        
    End Class
    
End Namespace
