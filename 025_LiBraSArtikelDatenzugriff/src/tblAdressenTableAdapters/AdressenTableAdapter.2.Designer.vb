Option Strict Off
Option Explicit On

Namespace tblAdressenTableAdapters
    
    Partial Public Class AdressenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.LiBraSVVAConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(5) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AdressID, Gruppe, Nummer, Zeitmarke, SuchName, Anrede, Anrede_Titel, Name1" & _
                ", Name2, Strasse, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, UserDefTelefonBeze" & _
                "ichnung, UserDefTelefon, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Briefanrede, zuHänden, Bemerkung" & _
                ", Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoInhaber, Bankeinzu" & _
                "ng, Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Skonto, PreisGruppe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             FibuKontonu" & _
                "mmer, VersandBedingung, Rabatt_Limit, Kreditlimit, UmsatzSteuerID, Sozia" & _
                "lversicherungsNr, Geburtstag, Nachricht_Bestelleingang_eMail, Nachricht_Bestellei" & _
                "ngang_SMS, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Nachricht_Fehlermeldung_eMail, Nachricht_Fehlermeldung_SMS, Nachricht_W" & _
                "areneingang_eMail, Nachricht_Wareneingang_SMS, VorTextNr, SchlussTextNr, ZahlBedi" & _
                "ngNr, FirmenKunde, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Rechnungskopien, AbobenachrichtigungspreisKz, Auto_RechnungsEr" & _
                "stellung, VerkehrsNr, VerlagsStammNr, Verlagsauslieferung, [Unsere Kundennummer]" & _
                ", Kontaktperson, BAG, VersandArt, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Bestell_Verlagsauslieferung, [Franko ab], Könemann, " & _
                "Remissionstage, Kundendatenblatt_Gedruckt, Homepage, Vormerken, VNAusAdresse, Bon" & _
                "ität, Jahresguthaben, AktuellesGuthaben, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Organschaft, Letzte_Änderung, VVAAusl" & _
                "ieferung, BestGruppieren, MitgliedIn, Mitgliedsnummer, Anrufen, AutoBestellung, A" & _
                "utoBestellung_Zeit, FormVorlage01, FormVorlage02, KundenKartenNr, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             ProPositionNeue" & _
                "Rg, LS_OhneBeschreibung, KeinAbholschein, IBAN, BIC, BücherGilde, MinBestellwert," & _
                " MinBestellAnzahl, MinBestellwertAktion, MinBestellAnzahlAktion, Kunde_deaktiv, " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             LS_MWSTSatz_Voll, LS_MWSTSatz_halb, MaxPosBestellMenge, MaxPosBestellMengeAk" & _
                "tion, AutoBestellung_ZeitSA, AuslieferungID, ModusMinBestWert, Name3, Mahnen, Ge" & _
                "genkonto, Website, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             VerkehrsNrLieferant, SEPAMandatsreferenz, AT_SteuerregistrierNr, AboOhneRabatt," & _
                " MinBestellgewicht, MinBestellgewichtAktion, RgVierNachkommaStellen, StaffelRabat" & _
                "t_Aktiv, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             Lief_Kalkulationsfaktor, AnzahlRückgaben, SummeRückgaben, Bestellung_AN, Re" & _
                "mission_AN, Reklamation_AN, ZusammenSchlussID, TypID, BelegArt, Abbestellung_AN, " & _
                "DSGVO_Vom, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             LieferscheinKopien, FakturaTyp, BeiRechnungImmerPdfErstellen, VKPreisgrup" & _
                "pe, VKPreisgruppenTyp, GLN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM   Adressen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT AdressID, Gruppe, Nummer, Zeitmarke, SuchName, Anrede, Anrede_Titel, Name1" & _
                ", Name2, Strasse, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, UserDefTelefonBeze" & _
                "ichnung, UserDefTelefon, Briefanrede, zuHänden, Bemerkung, Anlagedatum, Markiert" & _
                ", BankName, BLZ, BankKontoNummer, KontoInhaber, Bankeinzung, Bearbeiter, Rabatt," & _
                " Zahlungsfrist, Skontofrist, Skonto, PreisGruppe, FibuKontonummer, VersandBedingu" & _
                "ng, Rabatt_Limit, Kreditlimit, UmsatzSteuerID, SozialversicherungsNr, Geburtstag" & _
                ", Nachricht_Bestelleingang_eMail, Nachricht_Bestelleingang_SMS, Nachricht_Fehlerm" & _
                "eldung_eMail, Nachricht_Fehlermeldung_SMS, Nachricht_Wareneingang_eMail, Nachrich" & _
                "t_Wareneingang_SMS, VorTextNr, SchlussTextNr, ZahlBedingNr, FirmenKunde, Rechnung" & _
                "skopien, AbobenachrichtigungspreisKz, Auto_RechnungsErstellung, VerkehrsNr, Verla" & _
                "gsStammNr, Verlagsauslieferung, [Unsere Kundennummer], Kontaktperson, BAG, Versan" & _
                "dArt, Bestell_Verlagsauslieferung, [Franko ab], Könemann, Remissionstage, Kundend" & _
                "atenblatt_Gedruckt, Homepage, Vormerken, VNAusAdresse, Bonität, Jahresguthaben, A" & _
                "ktuellesGuthaben, Organschaft, Letzte_Änderung, VVAAuslieferung, BestGruppieren, " & _
                "MitgliedIn, Mitgliedsnummer, Anrufen, AutoBestellung, AutoBestellung_Zeit, FormVo" & _
                "rlage01, FormVorlage02, KundenKartenNr, ProPositionNeueRg, LS_OhneBeschreibung, K" & _
                "einAbholschein, IBAN, BIC, BücherGilde, MinBestellwert, MinBestellAnzahl, MinBes" & _
                "tellwertAktion, MinBestellAnzahlAktion, Kunde_deaktiv, LS_MWSTSatz_Voll, LS_MWST" & _
                "Satz_halb, MaxPosBestellMenge, MaxPosBestellMengeAktion FROM dbo.Adressen WHERE " & _
                "eMail=@eMail"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eMail", Global.System.Data.SqlDbType.VarChar, 80, Global.System.Data.ParameterDirection.Input, 0, 0, "eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT AT_SteuerregistrierNr, Abbestellung_AN, AboOhneRabatt, AbobenachrichtigungspreisKz, AdressID, AktuellesGuthaben, Anlagedatum, Anrede, A" & _
                "nrede_Titel, Anrufen, AnzahlRückgaben, AuslieferungID, AutoBestellung, AutoBeste" & _
                "llung_Zeit, AutoBestellung_ZeitSA, Auto_RechnungsErstellung, BAG, BIC, BLZ, Bank" & _
                "KontoNummer, BankName, Bankeinzung, Bearbeiter, BeiRechnungImmerPdfErstellen, Bel" & _
                "egArt, Bemerkung, BestGruppieren, Bestell_Verlagsauslieferung, Bestellung_AN, Bon" & _
                "ität, Briefanrede, BücherGilde, DSGVO_Vom, FakturaTyp, Fax, FibuKontonummer, Firm" & _
                "enKunde, FormVorlage01, FormVorlage02, [Franko ab], GLN, Geburtstag, Gegenkonto," & _
                " Gruppe, Handy, Homepage, IBAN, Jahresguthaben, KeinAbholschein, Kontaktperson, K" & _
                "ontoInhaber, Kreditlimit, Kunde_deaktiv, KundenKartenNr, Kundendatenblatt_Gedruck" & _
                "t, Könemann, LS_MWSTSatz_Voll, LS_MWSTSatz_halb, LS_OhneBeschreibung, Land, Letzt" & _
                "e_Änderung, Lief_Kalkulationsfaktor, LieferscheinKopien, Mahnen, Markiert, MaxPos" & _
                "BestellMenge, MaxPosBestellMengeAktion, MinBestellAnzahl, MinBestellAnzahlAktion," & _
                " MinBestellgewicht, MinBestellgewichtAktion, MinBestellwert, MinBestellwertAktion" & _
                ", MitgliedIn, Mitgliedsnummer, ModusMinBestWert, Nachricht_Bestelleingang_SMS, Na" & _
                "chricht_Bestelleingang_eMail, Nachricht_Fehlermeldung_SMS, Nachricht_Fehlermeldun" & _
                "g_eMail, Nachricht_Wareneingang_SMS, Nachricht_Wareneingang_eMail, Name1, Name2, " & _
                "Name3, Nummer, Organschaft, Ort, PLZ, PreisGruppe, ProPositionNeueRg, Rabatt, Rab" & _
                "att_Limit, Rechnungskopien, Reklamation_AN, Remission_AN, Remissionstage, RgVierN" & _
                "achkommaStellen, SEPAMandatsreferenz, SchlussTextNr, Skonto, Skontofrist, Sozialv" & _
                "ersicherungsNr, StaffelRabatt_Aktiv, Strasse, SuchName, SummeRückgaben, Telefon, " & _
                "TypID, UmsatzSteuerID, [Unsere Kundennummer], UserDefTelefon, UserDefTelefonBezei" & _
                "chnung, VKPreisgruppe, VKPreisgruppenTyp, VNAusAdresse, VVAAuslieferung, Verkehrs" & _
                "Nr, VerkehrsNrLieferant, VerlagsStammNr, Verlagsauslieferung, VersandArt, Versand" & _
                "Bedingung, VorTextNr, Vormerken, Website, ZahlBedingNr, Zahlungsfrist, Zeitmarke," & _
                " ZusammenSchlussID, eMail, zuHänden FROM Adressen WHERE (Gruppe = @Gruppe) AND (S" & _
                "uchName = @Suchname)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname", Global.System.Data.SqlDbType.VarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT AdressID, Gruppe, Nummer, Zeitmarke, SuchName, Anrede, Anrede_Titel, Name1" & _
                ", Name2, Strasse, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, UserDefTelefonBeze" & _
                "ichnung, UserDefTelefon, Briefanrede, zuHänden, Bemerkung, Anlagedatum, Markiert" & _
                ", BankName, BLZ, BankKontoNummer, KontoInhaber, Bankeinzung, Bearbeiter, Rabatt," & _
                " Zahlungsfrist, Skontofrist, Skonto, PreisGruppe, FibuKontonummer, VersandBedingu" & _
                "ng, Rabatt_Limit, Kreditlimit, UmsatzSteuerID, SozialversicherungsNr, Geburtstag" & _
                ", Nachricht_Bestelleingang_eMail, Nachricht_Bestelleingang_SMS, Nachricht_Fehlerm" & _
                "eldung_eMail, Nachricht_Fehlermeldung_SMS, Nachricht_Wareneingang_eMail, Nachrich" & _
                "t_Wareneingang_SMS, VorTextNr, SchlussTextNr, ZahlBedingNr, FirmenKunde, Rechnung" & _
                "skopien, AbobenachrichtigungspreisKz, Auto_RechnungsErstellung, VerkehrsNr, Verla" & _
                "gsStammNr, Verlagsauslieferung, [Unsere Kundennummer], Kontaktperson, BAG, Versan" & _
                "dArt, Bestell_Verlagsauslieferung, [Franko ab], Könemann, Remissionstage, Kundend" & _
                "atenblatt_Gedruckt, Homepage, Vormerken, VNAusAdresse, Bonität, Jahresguthaben, A" & _
                "ktuellesGuthaben, Organschaft, Letzte_Änderung, VVAAuslieferung, BestGruppieren, " & _
                "MitgliedIn, Mitgliedsnummer, Anrufen, AutoBestellung, AutoBestellung_Zeit, FormVo" & _
                "rlage01, FormVorlage02, KundenKartenNr, ProPositionNeueRg, LS_OhneBeschreibung, K" & _
                "einAbholschein, IBAN, BIC, BücherGilde, MinBestellwert, MinBestellAnzahl, MinBes" & _
                "tellwertAktion, MinBestellAnzahlAktion, Kunde_deaktiv, LS_MWSTSatz_Voll, LS_MWST" & _
                "Satz_halb, MaxPosBestellMenge, MaxPosBestellMengeAktion FROM dbo.Adressen WHERE " & _
                "Gruppe=@Gruppe AND Nummer=@Nummer"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT        AdressID, Gruppe, Nummer, Zeitmarke, SuchName, Anrede, Anrede_Titel, Name1, Name2, Stra" & _
                "sse, Land, PLZ, Ort, Telefon, Fax, eMail, Handy, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         UserDefTelefonBezeichnu" & _
                "ng, UserDefTelefon, Briefanrede, zuHänden, Bemerkung, Anlagedatum, Markiert, Bank" & _
                "Name, BLZ, BankKontoNummer, KontoInhaber, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Bankeinzung, Bearbeiter, Raba" & _
                "tt, Zahlungsfrist, Skontofrist, Skonto, PreisGruppe, FibuKontonummer, VersandBedin" & _
                "gung, Rabatt_Limit, Kreditlimit, UmsatzSteuerID, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         SozialversicherungsNr," & _
                " Geburtstag, Nachricht_Bestelleingang_eMail, Nachricht_Bestelleingang_SMS, Nachrich" & _
                "t_Fehlermeldung_eMail, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Nachricht_Fehlermeldung_SMS, Nachricht_Warenein" & _
                "gang_eMail, Nachricht_Wareneingang_SMS, VorTextNr, SchlussTextNr, ZahlBedingNr, F" & _
                "irmenKunde, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Rechnungskopien, AbobenachrichtigungspreisKz, Auto_Re" & _
                "chnungsErstellung, VerkehrsNr, VerlagsStammNr, Verlagsauslieferung, [Unsere Kunden" & _
                "nummer], " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Kontaktperson, BAG, VersandArt, Bestell_Verlagsausli" & _
                "eferung, [Franko ab], Könemann, Remissionstage, Kundendatenblatt_Gedruckt, Homepag" & _
                "e, Vormerken, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         VNAusAdresse, Bonität, Jahresguthaben, AktuellesGuth" & _
                "aben, Organschaft, Letzte_Änderung, VVAAuslieferung, BestGruppieren, MitgliedIn, M" & _
                "itgliedsnummer, Anrufen, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         AutoBestellung, AutoBestel" & _
                "lung_Zeit, FormVorlage01, FormVorlage02, KundenKartenNr, ProPositionNeueRg, LS_Ohn" & _
                "eBeschreibung, KeinAbholschein, IBAN, BIC, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         BücherGilde, MinBe" & _
                "stellwert, MinBestellAnzahl, MinBestellwertAktion, MinBestellAnzahlAktion, Kunde_" & _
                "deaktiv, LS_MWSTSatz_Voll, LS_MWSTSatz_halb, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         MaxPosBestellMenge, MaxPosBe" & _
                "stellMengeAktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Adressen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        ((Suc" & _
                "hName LIKE '%' + @Suchname1 + '%') OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name1 LIKE '%' + @Suchname1 +" & _
                " '%') OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name2 LIKE '%' + @Suchname1 + '%')) AND ((SuchNa" & _
                "me LIKE '%' + @Suchname2 + '%') OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name1 LIKE '%' + @Suchname2 + '%'" & _
                ") OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (Name2 LIKE '%' + @Suchname2 + '%')) AND (Ort LIKE @Ort" & _
                " + '%')"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname1", Global.System.Data.SqlDbType.VarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Suchname2", Global.System.Data.SqlDbType.VarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ort", Global.System.Data.SqlDbType.VarChar, 40, Global.System.Data.ParameterDirection.Input, 0, 0, "Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT        Adressen.AdressID, Adressen.Gruppe, Adressen.Nummer, Adressen.Zeitmark" & _
                "e, Adressen.SuchName, Adressen.Anrede, Adressen.Anrede_Titel, Adressen.Name1, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
                "       Adressen.Name2, Adressen.Strasse, Adressen.Land, Adressen.PLZ, Adressen.Ort, Adr" & _
                "essen.Telefon, Adressen.Fax, Adressen.eMail, Adressen.Handy, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adre" & _
                "ssen.UserDefTelefonBezeichnung, Adressen.UserDefTelefon, Adressen.Briefanrede, Ad" & _
                "ressen.zuHänden, Adressen.Bemerkung, Adressen.Anlagedatum, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Mar" & _
                "kiert, Adressen.BankName, Adressen.BLZ, Adressen.BankKontoNummer, Adressen.KontoI" & _
                "nhaber, Adressen.Bankeinzung, Adressen.Bearbeiter, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Rabatt, Adre" & _
                "ssen.Zahlungsfrist, Adressen.Skontofrist, Adressen.Skonto, Adressen.PreisGruppe, " & _
                "Adressen.FibuKontonummer, Adressen.VersandBedingung, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Rabatt_Limit, " & _
                "Adressen.Kreditlimit, Adressen.UmsatzSteuerID, Adressen.SozialversicherungsNr, Ad" & _
                "ressen.Geburtstag, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Nachricht_Bestelleingang_eMail, Adressen.Nachric" & _
                "ht_Bestelleingang_SMS, Adressen.Nachricht_Fehlermeldung_eMail, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         " & _
                "Adressen.Nachricht_Fehlermeldung_SMS, Adressen.Nachricht_Wareneingang_eMail, Adre" & _
                "ssen.Nachricht_Wareneingang_SMS, Adressen.VorTextNr, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.SchlussTextNr," & _
                " Adressen.ZahlBedingNr, Adressen.FirmenKunde, Adressen.Rechnungskopien, Adressen." & _
                "AbobenachrichtigungspreisKz, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Auto_RechnungsErstellung" & _
                ", Adressen.VerkehrsNr, Adressen.VerlagsStammNr, Adressen.Verlagsauslieferung, Adr" & _
                "essen.[Unsere Kundennummer], " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Kontaktperson, Adressen.BAG," & _
                " Adressen.VersandArt, Adressen.Bestell_Verlagsauslieferung, Adressen.[Franko ab]," & _
                " Adressen.Könemann, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Remissionstage, Adressen.Kundendat" & _
                "enblatt_Gedruckt, Adressen.Homepage, Adressen.Vormerken, Adressen.VNAusAdresse, A" & _
                "dressen.Bonität, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Jahresguthaben, Adressen.AktuellesGuthaben," & _
                " Adressen.Organschaft, Adressen.Letzte_Änderung, Adressen.VVAAuslieferung, Adresse" & _
                "n.BestGruppieren, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.MitgliedIn, Adressen.Mitgliedsnummer, " & _
                "Adressen.Anrufen, Adressen.AutoBestellung, Adressen.AutoBestellung_Zeit, Adressen" & _
                ".FormVorlage01, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.FormVorlage02, Adressen.KundenKartenNr, Ad" & _
                "ressen.ProPositionNeueRg, Adressen.LS_OhneBeschreibung, Adressen.KeinAbholschein, " & _
                "Adressen.IBAN, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.BIC, Adressen.BücherGilde, Adressen.MinBestellwert, " & _
                "Adressen.MinBestellAnzahl, Adressen.MinBestellwertAktion, Adressen.MinBestellAnzah" & _
                "lAktion, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.Kunde_deaktiv, Adressen.LS_MWSTSatz_Voll, Adressen.LS_" & _
                "MWSTSatz_halb, Adressen.MaxPosBestellMenge, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Adressen.MaxPosBestellMeng" & _
                "eAktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Adressen INNER JOIN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         WebBest_Kopf" & _
                " ON Adressen.Gruppe = WebBest_Kopf.AdrGruppeZugeordnet AND Adressen.Nummer = WebBes" & _
                "t_Kopf.AdrNummerZugeordnet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE        (WebBest_Kopf.Quell_KundenNr = @WebBestKundenNr)"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WebBestKundenNr", Global.System.Data.SqlDbType.VarChar, 20, Global.System.Data.ParameterDirection.Input, 0, 0, "Quell_KundenNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overridable Overloads Function Fill(ByVal dataTable As tblAdressen.AdressenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overridable Overloads Function GetData() As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillBy_eMail(ByVal dataTable As tblAdressen.AdressenDataTable, ByVal eMail As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (eMail Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(eMail,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Overloads Function GetDataBy_eMail(ByVal eMail As String) As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (eMail Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(eMail,String)
            End If
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByGruppe_Suchname(ByVal dataTable As tblAdressen.AdressenDataTable, ByVal Gruppe As Byte, ByVal Suchname As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            If (Suchname Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Suchname,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Overloads Function GetDataByGruppe_Suchname(ByVal Gruppe As Byte, ByVal Suchname As String) As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            If (Suchname Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Suchname,String)
            End If
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByGruppeNummer(ByVal dataTable As tblAdressen.AdressenDataTable, ByVal Gruppe As Byte, ByVal Nummer As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Nummer,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Overloads Function GetDataByGruppeNummer(ByVal Gruppe As Byte, ByVal Nummer As Integer) As tblAdressen.AdressenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Nummer,Integer)
            Dim dataTable As tblAdressen.AdressenDataTable = New tblAdressen.AdressenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Overloads Function FillByNamenFelderLike(ByVal dataTable As tblAdressen.AdressenDataTable, ByVal Suchname1 As String, ByVal Suchname2 As String, ByVal Ort As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (Suchname1 Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Suchname1,String)
            End If
            If (Suchname2 Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Suchname2,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Ort,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
    End Class
    
End Namespace
