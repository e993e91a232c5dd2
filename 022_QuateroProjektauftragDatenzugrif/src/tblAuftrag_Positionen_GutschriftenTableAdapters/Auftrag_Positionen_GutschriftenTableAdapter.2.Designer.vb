Namespace tblAuftrag_Positionen_GutschriftenTableAdapters
Partial Public Class Auftrag_Positionen_GutschriftenTableAdapter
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
        Me._commandCollection(0).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, " & _
            "EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, " & _
            "KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, " & _
            "LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, " & _
            "VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, " & _
            "PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, " & _
            "GutschriftNummer, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, " & _
            "LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, " & _
            "MWSTID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftrag_Positionen_Gutschriften"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(1).Connection = Me.Connection
        Me._commandCollection(1).CommandText = "DELETE FROM Auftrag_Positionen_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE        (AuftragNr = @AuftragNr) AND (Gut"& _ 
            "schriftNummer = @GutschriftNr)"
        Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(2).Connection = Me.Connection
        Me._commandCollection(2).CommandText = "DELETE FROM [dbo].[Auftrag_Positionen_Gutschriften] WHERE (([AuftragNr] = @Origin"& _ 
            "al_AuftragNr) AND ([LfdZaehler] = @Original_LfdZaehler) AND ([GutschriftNummer] ="& _ 
            " @Original_GutschriftNummer))"
        Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GutschriftNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(3).Connection = Me.Connection
        Me._commandCollection(3).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer, AuftragNr, AuftragsBearbeitungFelder, " & _
            "Ausblenden, AuslösungProStd, BestellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, " & _
            "EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, " & _
            "Gemeinkosten, Gruppe, GutschriftNummer, HKZ, HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, " & _
            "KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, " & _
            "Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenEigen, " & _
            "LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, " & _
            "NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, " & _
            "Para35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, STLNR, " & _
            "StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, " & _
            "VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, " & _
            "Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung " & _
            "FROM Auftrag_Positionen_Gutschriften WHERE (AuftragNr = @AuftragNr) AND (GutschriftNummer = @GutschriftNummer) ORDER BY LfdNummer"
        Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(4).Connection = Me.Connection
        Me._commandCollection(4).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, " & _
            "EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, " & _
            "KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, " & _
            "LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, " & _
            "VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, " & _
            "PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, " & _
            "GutschriftNummer, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, " & _
            "LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, " & _
            "MWSTID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftrag_Positionen_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "WHERE AuftragNr=@AuftragNr AND GutschriftNummer=@GutschriftNummer AND LfdNummer BETWEEN @VonLfdNummer AND @BisLfdNummer"
        Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VonLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BisLfdNummer", Global.System.Data.SqlDbType.VarChar, 12, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(5).Connection = Me.Connection
        Me._commandCollection(5).CommandText = "SELECT        AuftragNr, LfdZaehler, LfdNummer, EchterZähler, UB, AUSNR, ZZ3, ZZ4, MENGE, EINHEIT, EP, ZEITANS, " & _
            "EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, GP, Kurz1, Kurz2, Kurz3, Kurz4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Kurz5, Kurz6, Kurz7, Kurz8, Kurz9, POSART1, POSART2, Gruppe, LVGRART, KENNWORT, AUFABDM, PAUSCH, Posi, STLNR, VN, " & _
            "KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, POSTYP, POSSTAT, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         EPAUFGL, ZUSCHLAG, WIEVOR, KZFRMENG, MA, NACHTRKZ, TA, TB, TEXTSYST, AUFABFAK, AuftragsBearbeitungFelder, HKZ, " & _
            "LohnMinuten, PreisProLohnMinute, PreisProStdDurchschnitt, Gemeinkosten, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         LohngebKosten, ArtikelNummer, BestellNummer, MATCHCODE, Suchwort, MengeAufmass, VonAufmassBlätter, MengeLieferschein, " & _
            "VonLieferschein, DataNorm, Multi, StundenBetrag, StundenAnzahl, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         ProzentZuAbschlag, Langtext, ArtikelAuswahl, ZeilenTyp, VonLfdNr, BisLfdNr, PaketPreis, PaketPreisMat, PaketPreisLohn, " & _
            "PaketMenge, ZuschlagAufLohnMatBeides, PreisInfoArt, PreisInfoPreis, VonLfdZaehler, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         BisLfdZaehler, Kennung, ZuschlagNormAltEvtlKennung, KennungString, KURZAN, OZ28, GaebEP, GaebGB, Zu_Material, Zu_Lohn, " & _
            "GutschriftNummer, OZ, Zu_Fremd, ZuschlagGruppe, AuslösungProStd, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         KalkIstOK, Ausblenden, ChildsClosed, ZugangLagerGebucht, AbgangLagerGebucht, GAEB_FrMenge, HatUnterPos, LohnMinutenEigen, " & _
            "LohnMinutenFremd, MinutenWahl, Zu_Lohn_EK, Zu_Material_EK, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "                         Zu_Fremd_EK, LfdNrTmp, TmpFormatZahl, LieferMontierenText, Zeitmarke, Para35Anteil, KalkManuellNichtOk, BruttoPreis, " & _
            "MWSTID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Auftrag_Positionen_Gutschriften"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
            "WHERE (AuftragNr=@AuftragNr OR @AuftragNr='') AND HKZ=@HKZ AND BestellNummer=@BestellNummer"
        Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HKZ", Global.System.Data.SqlDbType.VarChar, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "HKZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestellNummer", Global.System.Data.SqlDbType.VarChar, 15, Global.System.Data.ParameterDirection.Input, 0, 0, "BestellNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(6).Connection = Me.Connection
        Me._commandCollection(6).CommandText = "SELECT AUFABDM, AUFABFAK, AUSNR, AbgangLagerGebucht, ArtikelAuswahl, ArtikelNummer, AuftragNr, AuftragsBearbeitungFelder, " & _
            "Ausblenden, AuslösungProStd, BestellNummer, BisLfdNr, BisLfdZaehler, BruttoPreis, ChildsClosed, DataNorm, EINHEIT, EP, " & _
            "EPANTEL1, EPANTEL2, EPANTEL3, EPANTEL4, EPANTEL5, EPANTEL6, EPAUFGL, EchterZähler, GAEB_FrMenge, GP, GaebEP, GaebGB, " & _
            "Gemeinkosten, Gruppe, GutschriftNummer, HKZ, HatUnterPos, KENNWORT, KNR1, KNR2, KNR3, KNR4, KNR5, KNR6, KNR7, KNR8, KNR9, " & _
            "KURZAN, KZFRMENG, KalkIstOK, KalkManuellNichtOk, Kennung, KennungString, Kurz1, Kurz2, Kurz3, Kurz4, Kurz5, Kurz6, Kurz7, " & _
            "Kurz8, Kurz9, LVGRART, Langtext, LfdNrTmp, LfdNummer, LfdZaehler, LieferMontierenText, LohnMinuten, LohnMinutenEigen, " & _
            "LohnMinutenFremd, LohngebKosten, MA, MATCHCODE, MENGE, MWSTID, MengeAufmass, MengeLieferschein, MinutenWahl, Multi, " & _
            "NACHTRKZ, OZ, OZ28, PAUSCH, POSART1, POSART2, POSSTAT, POSTYP, PaketMenge, PaketPreis, PaketPreisLohn, PaketPreisMat, " & _
            "Para35Anteil, Posi, PreisInfoArt, PreisInfoPreis, PreisProLohnMinute, PreisProStdDurchschnitt, ProzentZuAbschlag, STLNR, " & _
            "StundenAnzahl, StundenBetrag, Suchwort, TA, TB, TEXTSYST, TmpFormatZahl, UB, VN, VonAufmassBlätter, VonLfdNr, VonLfdZaehler, " & _
            "VonLieferschein, WIEVOR, ZEITANS, ZUSCHLAG, ZZ3, ZZ4, ZeilenTyp, Zeitmarke, Zu_Fremd, Zu_Fremd_EK, Zu_Lohn, Zu_Lohn_EK, " & _
            "Zu_Material, Zu_Material_EK, ZugangLagerGebucht, ZuschlagAufLohnMatBeides, ZuschlagGruppe, ZuschlagNormAltEvtlKennung " & _
            "FROM Auftrag_Positionen_Gutschriften WHERE (AuftragNr = @AuftragNr) AND (GutschriftNummer = @GutschriftNummer) AND (LfdZaehler = @LfdZaehler)"
        Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
        Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GutschriftNummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "GutschriftNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LfdZaehler", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LfdZaehler", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
    End Sub
    
    '''<summary>
    '''  Füllt mittels der Abfrage "GetData" eine dataTable.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overridable Overloads Function Fill(ByVal dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    '''<summary>
    '''  Liefert ein tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable zurück.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overridable Overloads Function GetData() As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        Dim dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable = New tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    '''<summary>
    '''  Füllt mittels der Abfrage "GetDataBy11" eine dataTable.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overridable Overloads Function FillBy(ByVal dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable, ByVal AuftragNr As String, ByVal GutschriftNummer As String) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(3)
        If (AuftragNr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("AuftragNr")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
        End If
        If (GutschriftNummer Is Nothing) Then
            Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNummer,String)
        End If
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    '''<summary>
    '''  Liefert ein tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable zurück.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Overridable Overloads Function GetDataBy11(ByVal AuftragNr As String, ByVal GutschriftNummer As String) As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(3)
        If (AuftragNr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("AuftragNr")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
        End If
        If (GutschriftNummer Is Nothing) Then
            Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNummer,String)
        End If
        Dim dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable = New tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    '''<summary>
    '''  Füllt mittels der Abfrage "GetDataByAuftragNr_GSNr_LfdNr" eine dataTable.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overridable Overloads Function FillByAuftragNr_GSNr_LfdNr(ByVal dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable, ByVal AuftragNr As String, ByVal GutschriftNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As Integer
        Me.Adapter.SelectCommand = Me.CommandCollection(4)
        If (AuftragNr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("AuftragNr")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
        End If
        If (GutschriftNummer Is Nothing) Then
            Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNummer,String)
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
    
    '''<summary>
    '''  Liefert ein tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable zurück.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
    Public Overridable Overloads Function GetDataByAuftragNr_GSNr_LfdNr(ByVal AuftragNr As String, ByVal GutschriftNummer As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable
        Me.Adapter.SelectCommand = Me.CommandCollection(4)
        If (AuftragNr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("AuftragNr")
        Else
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
        End If
        If (GutschriftNummer Is Nothing) Then
            Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(GutschriftNummer,String)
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
        Dim dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable = New tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    '''<summary>
    '''  Füllt mittels der Abfrage "GetDataByAuftragNr_HKZ_BestNr" eine dataTable.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overridable Overloads Function FillByAuftragNr_HKZ_BestNr(ByVal dataTable As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable, ByVal AuftragNr As String, ByVal HKZ As String, ByVal BestellNummer As String) As Integer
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
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
End Class
End Namespace
