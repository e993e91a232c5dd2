Namespace tblAdressenTableAdapters
    
    Partial Public Class AdressenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Adressen"
            tableMapping.ColumnMappings.Add("AdressID", "AdressID")
            tableMapping.ColumnMappings.Add("Gruppe", "Gruppe")
            tableMapping.ColumnMappings.Add("Nummer", "Nummer")
            tableMapping.ColumnMappings.Add("Zeitmarke", "Zeitmarke")
            tableMapping.ColumnMappings.Add("SuchName", "SuchName")
            tableMapping.ColumnMappings.Add("Anrede", "Anrede")
            tableMapping.ColumnMappings.Add("Anrede_Titel", "Anrede_Titel")
            tableMapping.ColumnMappings.Add("Name1", "Name1")
            tableMapping.ColumnMappings.Add("Name2", "Name2")
            tableMapping.ColumnMappings.Add("Strasse", "Strasse")
            tableMapping.ColumnMappings.Add("Land", "Land")
            tableMapping.ColumnMappings.Add("PLZ", "PLZ")
            tableMapping.ColumnMappings.Add("Ort", "Ort")
            tableMapping.ColumnMappings.Add("Telefon", "Telefon")
            tableMapping.ColumnMappings.Add("Fax", "Fax")
            tableMapping.ColumnMappings.Add("eMail", "eMail")
            tableMapping.ColumnMappings.Add("Handy", "Handy")
            tableMapping.ColumnMappings.Add("UserDefTelefonBezeichnung", "UserDefTelefonBezeichnung")
            tableMapping.ColumnMappings.Add("UserDefTelefon", "UserDefTelefon")
            tableMapping.ColumnMappings.Add("Briefanrede", "Briefanrede")
            tableMapping.ColumnMappings.Add("zuHänden", "zuHänden")
            tableMapping.ColumnMappings.Add("Bemerkung", "Bemerkung")
            tableMapping.ColumnMappings.Add("Anlagedatum", "Anlagedatum")
            tableMapping.ColumnMappings.Add("Markiert", "Markiert")
            tableMapping.ColumnMappings.Add("BankName", "BankName")
            tableMapping.ColumnMappings.Add("BLZ", "BLZ")
            tableMapping.ColumnMappings.Add("BankKontoNummer", "BankKontoNummer")
            tableMapping.ColumnMappings.Add("KontoInhaber", "KontoInhaber")
            tableMapping.ColumnMappings.Add("Bankeinzung", "Bankeinzung")
            tableMapping.ColumnMappings.Add("Bearbeiter", "Bearbeiter")
            tableMapping.ColumnMappings.Add("Rabatt", "Rabatt")
            tableMapping.ColumnMappings.Add("Zahlungsfrist", "Zahlungsfrist")
            tableMapping.ColumnMappings.Add("Skontofrist", "Skontofrist")
            tableMapping.ColumnMappings.Add("Skonto", "Skonto")
            tableMapping.ColumnMappings.Add("PreisGruppe", "PreisGruppe")
            tableMapping.ColumnMappings.Add("FibuKontonummer", "FibuKontonummer")
            tableMapping.ColumnMappings.Add("VersandBedingung", "VersandBedingung")
            tableMapping.ColumnMappings.Add("Rabatt_Limit", "Rabatt_Limit")
            tableMapping.ColumnMappings.Add("Kreditlimit", "Kreditlimit")
            tableMapping.ColumnMappings.Add("UmsatzSteuerID", "UmsatzSteuerID")
            tableMapping.ColumnMappings.Add("SozialversicherungsNr", "SozialversicherungsNr")
            tableMapping.ColumnMappings.Add("Geburtstag", "Geburtstag")
            tableMapping.ColumnMappings.Add("Nachricht_Bestelleingang_eMail", "Nachricht_Bestelleingang_eMail")
            tableMapping.ColumnMappings.Add("Nachricht_Bestelleingang_SMS", "Nachricht_Bestelleingang_SMS")
            tableMapping.ColumnMappings.Add("Nachricht_Fehlermeldung_eMail", "Nachricht_Fehlermeldung_eMail")
            tableMapping.ColumnMappings.Add("Nachricht_Fehlermeldung_SMS", "Nachricht_Fehlermeldung_SMS")
            tableMapping.ColumnMappings.Add("Nachricht_Wareneingang_eMail", "Nachricht_Wareneingang_eMail")
            tableMapping.ColumnMappings.Add("Nachricht_Wareneingang_SMS", "Nachricht_Wareneingang_SMS")
            tableMapping.ColumnMappings.Add("VorTextNr", "VorTextNr")
            tableMapping.ColumnMappings.Add("SchlussTextNr", "SchlussTextNr")
            tableMapping.ColumnMappings.Add("ZahlBedingNr", "ZahlBedingNr")
            tableMapping.ColumnMappings.Add("FirmenKunde", "FirmenKunde")
            tableMapping.ColumnMappings.Add("Rechnungskopien", "Rechnungskopien")
            tableMapping.ColumnMappings.Add("AbobenachrichtigungspreisKz", "AbobenachrichtigungspreisKz")
            tableMapping.ColumnMappings.Add("Auto_RechnungsErstellung", "Auto_RechnungsErstellung")
            tableMapping.ColumnMappings.Add("VerkehrsNr", "VerkehrsNr")
            tableMapping.ColumnMappings.Add("VerlagsStammNr", "VerlagsStammNr")
            tableMapping.ColumnMappings.Add("Verlagsauslieferung", "Verlagsauslieferung")
            tableMapping.ColumnMappings.Add("Unsere Kundennummer", "Unsere Kundennummer")
            tableMapping.ColumnMappings.Add("Kontaktperson", "Kontaktperson")
            tableMapping.ColumnMappings.Add("BAG", "BAG")
            tableMapping.ColumnMappings.Add("VersandArt", "VersandArt")
            tableMapping.ColumnMappings.Add("Bestell_Verlagsauslieferung", "Bestell_Verlagsauslieferung")
            tableMapping.ColumnMappings.Add("Franko ab", "Franko ab")
            tableMapping.ColumnMappings.Add("Könemann", "Könemann")
            tableMapping.ColumnMappings.Add("Remissionstage", "Remissionstage")
            tableMapping.ColumnMappings.Add("Kundendatenblatt_Gedruckt", "Kundendatenblatt_Gedruckt")
            tableMapping.ColumnMappings.Add("Homepage", "Homepage")
            tableMapping.ColumnMappings.Add("Vormerken", "Vormerken")
            tableMapping.ColumnMappings.Add("VNAusAdresse", "VNAusAdresse")
            tableMapping.ColumnMappings.Add("Bonität", "Bonität")
            tableMapping.ColumnMappings.Add("Jahresguthaben", "Jahresguthaben")
            tableMapping.ColumnMappings.Add("AktuellesGuthaben", "AktuellesGuthaben")
            tableMapping.ColumnMappings.Add("Organschaft", "Organschaft")
            tableMapping.ColumnMappings.Add("Letzte_Änderung", "Letzte_Änderung")
            tableMapping.ColumnMappings.Add("VVAAuslieferung", "VVAAuslieferung")
            tableMapping.ColumnMappings.Add("BestGruppieren", "BestGruppieren")
            tableMapping.ColumnMappings.Add("MitgliedIn", "MitgliedIn")
            tableMapping.ColumnMappings.Add("Mitgliedsnummer", "Mitgliedsnummer")
            tableMapping.ColumnMappings.Add("Anrufen", "Anrufen")
            tableMapping.ColumnMappings.Add("AutoBestellung", "AutoBestellung")
            tableMapping.ColumnMappings.Add("AutoBestellung_Zeit", "AutoBestellung_Zeit")
            tableMapping.ColumnMappings.Add("FormVorlage01", "FormVorlage01")
            tableMapping.ColumnMappings.Add("FormVorlage02", "FormVorlage02")
            tableMapping.ColumnMappings.Add("KundenKartenNr", "KundenKartenNr")
            tableMapping.ColumnMappings.Add("ProPositionNeueRg", "ProPositionNeueRg")
            tableMapping.ColumnMappings.Add("LS_OhneBeschreibung", "LS_OhneBeschreibung")
            tableMapping.ColumnMappings.Add("KeinAbholschein", "KeinAbholschein")
            tableMapping.ColumnMappings.Add("IBAN", "IBAN")
            tableMapping.ColumnMappings.Add("BIC", "BIC")
            tableMapping.ColumnMappings.Add("BücherGilde", "BücherGilde")
            tableMapping.ColumnMappings.Add("MinBestellwert", "MinBestellwert")
            tableMapping.ColumnMappings.Add("MinBestellAnzahl", "MinBestellAnzahl")
            tableMapping.ColumnMappings.Add("MinBestellwertAktion", "MinBestellwertAktion")
            tableMapping.ColumnMappings.Add("MinBestellAnzahlAktion", "MinBestellAnzahlAktion")
            tableMapping.ColumnMappings.Add("Kunde_deaktiv", "Kunde_deaktiv")
            tableMapping.ColumnMappings.Add("LS_MWSTSatz_Voll", "LS_MWSTSatz_Voll")
            tableMapping.ColumnMappings.Add("LS_MWSTSatz_halb", "LS_MWSTSatz_halb")
            tableMapping.ColumnMappings.Add("MaxPosBestellMenge", "MaxPosBestellMenge")
            tableMapping.ColumnMappings.Add("MaxPosBestellMengeAktion", "MaxPosBestellMengeAktion")
            tableMapping.ColumnMappings.Add("AutoBestellung_ZeitSA", "AutoBestellung_ZeitSA")
            tableMapping.ColumnMappings.Add("AuslieferungID", "AuslieferungID")
            tableMapping.ColumnMappings.Add("ModusMinBestWert", "ModusMinBestWert")
            tableMapping.ColumnMappings.Add("Name3", "Name3")
            tableMapping.ColumnMappings.Add("Mahnen", "Mahnen")
            tableMapping.ColumnMappings.Add("Gegenkonto", "Gegenkonto")
            tableMapping.ColumnMappings.Add("Website", "Website")
            tableMapping.ColumnMappings.Add("VerkehrsNrLieferant", "VerkehrsNrLieferant")
            tableMapping.ColumnMappings.Add("SEPAMandatsreferenz", "SEPAMandatsreferenz")
            tableMapping.ColumnMappings.Add("AT_SteuerregistrierNr", "AT_SteuerregistrierNr")
            tableMapping.ColumnMappings.Add("AboOhneRabatt", "AboOhneRabatt")
            tableMapping.ColumnMappings.Add("MinBestellgewicht", "MinBestellgewicht")
            tableMapping.ColumnMappings.Add("MinBestellgewichtAktion", "MinBestellgewichtAktion")
            tableMapping.ColumnMappings.Add("RgVierNachkommaStellen", "RgVierNachkommaStellen")
            tableMapping.ColumnMappings.Add("StaffelRabatt_Aktiv", "StaffelRabatt_Aktiv")
            tableMapping.ColumnMappings.Add("Lief_Kalkulationsfaktor", "Lief_Kalkulationsfaktor")
            tableMapping.ColumnMappings.Add("AnzahlRückgaben", "AnzahlRückgaben")
            tableMapping.ColumnMappings.Add("SummeRückgaben", "SummeRückgaben")
            tableMapping.ColumnMappings.Add("Bestellung_AN", "Bestellung_AN")
            tableMapping.ColumnMappings.Add("Remission_AN", "Remission_AN")
            tableMapping.ColumnMappings.Add("Reklamation_AN", "Reklamation_AN")
            tableMapping.ColumnMappings.Add("ZusammenSchlussID", "ZusammenSchlussID")
            tableMapping.ColumnMappings.Add("TypID", "TypID")
            tableMapping.ColumnMappings.Add("BelegArt", "BelegArt")
            tableMapping.ColumnMappings.Add("Abbestellung_AN", "Abbestellung_AN")
            tableMapping.ColumnMappings.Add("DSGVO_Vom", "DSGVO_Vom")
            tableMapping.ColumnMappings.Add("LieferscheinKopien", "LieferscheinKopien")
            tableMapping.ColumnMappings.Add("FakturaTyp", "FakturaTyp")
            tableMapping.ColumnMappings.Add("BeiRechnungImmerPdfErstellen", "BeiRechnungImmerPdfErstellen")
            tableMapping.ColumnMappings.Add("VKPreisgruppe", "VKPreisgruppe")
            tableMapping.ColumnMappings.Add("VKPreisgruppenTyp", "VKPreisgruppenTyp")
            tableMapping.ColumnMappings.Add("GLN", "GLN")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Adressen] WHERE (([Gruppe] = @Original_Gruppe) AND ([Nummer] = @Ori"& _ 
                "ginal_Nummer) AND ((@IsNull_Zeitmarke = 1 AND [Zeitmarke] IS NULL) OR ([Zeitmarke"& _ 
                "] = @Original_Zeitmarke)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Adressen] ([Gruppe], [Nummer], [SuchName], [Anrede], [Anrede_Titel],"& _ 
                " [Name1], [Name2], [Strasse], [Land], [PLZ], [Ort], [Telefon], [Fax], [eMail], [H"& _ 
                "andy], [UserDefTelefonBezeichnung], [UserDefTelefon], [Briefanrede], [zuHänden], "& _ 
                "[Bemerkung], [Anlagedatum], [Markiert], [BankName], [BLZ], [BankKontoNummer], [Ko"& _ 
                "ntoInhaber], [Bankeinzung], [Bearbeiter], [Rabatt], [Zahlungsfrist], [Skontofrist"& _ 
                "], [Skonto], [PreisGruppe], [FibuKontonummer], [VersandBedingung], [Rabatt_Limit]"& _ 
                ", [Kreditlimit], [UmsatzSteuerID], [SozialversicherungsNr], [Geburtstag], [Nachri"& _ 
                "cht_Bestelleingang_eMail], [Nachricht_Bestelleingang_SMS], [Nachricht_Fehlermeldu"& _ 
                "ng_eMail], [Nachricht_Fehlermeldung_SMS], [Nachricht_Wareneingang_eMail], [Nachri"& _ 
                "cht_Wareneingang_SMS], [VorTextNr], [SchlussTextNr], [ZahlBedingNr], [FirmenKunde"& _ 
                "], [Rechnungskopien], [AbobenachrichtigungspreisKz], [Auto_RechnungsErstellung], "& _ 
                "[VerkehrsNr], [VerlagsStammNr], [Verlagsauslieferung], [Unsere Kundennummer], [Ko"& _ 
                "ntaktperson], [BAG], [VersandArt], [Bestell_Verlagsauslieferung], [Franko ab], [K"& _ 
                "önemann], [Remissionstage], [Kundendatenblatt_Gedruckt], [Homepage], [Vormerken],"& _ 
                " [VNAusAdresse], [Bonität], [Jahresguthaben], [AktuellesGuthaben], [Organschaft],"& _ 
                " [Letzte_Änderung], [VVAAuslieferung], [BestGruppieren], [MitgliedIn], [Mitglieds"& _ 
                "nummer], [Anrufen], [AutoBestellung], [AutoBestellung_Zeit], [FormVorlage01], [Fo"& _ 
                "rmVorlage02], [KundenKartenNr], [ProPositionNeueRg], [LS_OhneBeschreibung], [Kein"& _ 
                "Abholschein], [IBAN], [BIC], [BücherGilde], [MinBestellwert], [MinBestellAnzahl],"& _ 
                " [MinBestellwertAktion], [MinBestellAnzahlAktion], [Kunde_deaktiv], [LS_MWSTSatz_"& _ 
                "Voll], [LS_MWSTSatz_halb], [MaxPosBestellMenge], [MaxPosBestellMengeAktion], [Aut"& _ 
                "oBestellung_ZeitSA], [AuslieferungID], [ModusMinBestWert], [Name3], [Mahnen], [Ge"& _ 
                "genkonto], [Website], [VerkehrsNrLieferant], [SEPAMandatsreferenz], [AT_Steuerregi"& _ 
                "strierNr], [AboOhneRabatt], [MinBestellgewicht], [MinBestellgewichtAktion], [RgVi"& _ 
                "erNachkommaStellen], [StaffelRabatt_Aktiv], [Lief_Kalkulationsfaktor], [AnzahlRüc"& _ 
                "kgaben], [SummeRückgaben], [Bestellung_AN], [Remission_AN], [Reklamation_AN], [Zu"& _ 
                "sammenSchlussID], [TypID], [BelegArt], [Abbestellung_AN], [DSGVO_Vom], [Lieferschei"& _ 
                "nKopien], [FakturaTyp], [BeiRechnungImmerPdfErstellen], [VKPreisgruppe], [VKPreisg"& _ 
                "ruppenTyp], [GLN]) VALUES (@Gruppe, @Nummer, @SuchName, @Anrede, @Anrede_Titel, @"& _ 
                "Name1, @Name2, @Strasse, @Land, @PLZ, @Ort, @Telefon, @Fax, @eMail, @Handy, @User"& _ 
                "DefTelefonBezeichnung, @UserDefTelefon, @Briefanrede, @zuHänden, @Bemerkung, @Anl"& _ 
                "agedatum, @Markiert, @BankName, @BLZ, @BankKontoNummer, @KontoInhaber, @Bankeinzu"& _ 
                "ng, @Bearbeiter, @Rabatt, @Zahlungsfrist, @Skontofrist, @Skonto, @PreisGruppe, @F"& _ 
                "ibuKontonummer, @VersandBedingung, @Rabatt_Limit, @Kreditlimit, @UmsatzSteuerID, "& _ 
                "@SozialversicherungsNr, @Geburtstag, @Nachricht_Bestelleingang_eMail, @Nachrich"& _ 
                "t_Bestelleingang_SMS, @Nachricht_Fehlermeldung_eMail, @Nachricht_Fehlermeldung_S"& _ 
                "MS, @Nachricht_Wareneingang_eMail, @Nachricht_Wareneingang_SMS, @VorTextNr, @Schl"& _ 
                "ussTextNr, @ZahlBedingNr, @FirmenKunde, @Rechnungskopien, @AbobenachrichtigungspreisKz"& _ 
                ", @Auto_RechnungsErstellung, @VerkehrsNr, @VerlagsStammNr, @Verlagsauslieferung, "& _ 
                "@Unsere_Kundennummer, @Kontaktperson, @BAG, @VersandArt, @Bestell_Verlagsauslieferu"& _ 
                "ng, @Franko_ab, @Könemann, @Remissionstage, @Kundendatenblatt_Gedruckt, @Homepage, "& _ 
                "@Vormerken, @VNAusAdresse, @Bonität, @Jahresguthaben, @AktuellesGuthaben, @Organsc"& _ 
                "haft, @Letzte_Änderung, @VVAAuslieferung, @BestGruppieren, @MitgliedIn, @Mitglieds"& _ 
                "nummer, @Anrufen, @AutoBestellung, @AutoBestellung_Zeit, @FormVorlage01, @FormVorl"& _ 
                "age02, @KundenKartenNr, @ProPositionNeueRg, @LS_OhneBeschreibung, @KeinAbholschein"& _ 
                ", @IBAN, @BIC, @BücherGilde, @MinBestellwert, @MinBestellAnzahl, @MinBestellwertAk"& _ 
                "tion, @MinBestellAnzahlAktion, @Kunde_deaktiv, @LS_MWSTSatz_Voll, @LS_MWSTSatz_hal"& _ 
                "b, @MaxPosBestellMenge, @MaxPosBestellMengeAktion, @AutoBestellung_ZeitSA, @Auslie"& _ 
                "ferungID, @ModusMinBestWert, @Name3, @Mahnen, @Gegenkonto, @Website, @VerkehrsNrLi"& _ 
                "eferant, @SEPAMandatsreferenz, @AT_SteuerregistrierNr, @AboOhneRabatt, @MinBestell"& _ 
                "gewicht, @MinBestellgewichtAktion, @RgVierNachkommaStellen, @StaffelRabatt_Aktiv,"& _ 
                " @Lief_Kalkulationsfaktor, @AnzahlRückgaben, @SummeRückgaben, @Bestellung_AN, @Rem"& _ 
                "ission_AN, @Reklamation_AN, @ZusammenSchlussID, @TypID, @BelegArt, @Abbestellung_A"& _ 
                "N, @DSGVO_Vom, @LieferscheinKopien, @FakturaTyp, @BeiRechnungImmerPdfErstellen, @V"& _ 
                "KPreisgruppe, @VKPreisgruppenTyp, @GLN);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AdressID,"& _ 
                " Gruppe, Nummer, Zeitmarke, SuchName, Anrede, Anrede_Titel, Name1, Name2, Strasse"& _ 
                ", Land, PLZ, Ort, Telefon, Fax, eMail, Handy, UserDefTelefonBezeichnung, UserDefT"& _ 
                "elefon, Briefanrede, zuHänden, Bemerkung, Anlagedatum, Markiert, BankName, BLZ, B"& _ 
                "ankKontoNummer, KontoInhaber, Bankeinzung, Bearbeiter, Rabatt, Zahlungsfrist, Sko"& _ 
                "ntofrist, Skonto, PreisGruppe, FibuKontonummer, VersandBedingung, Rabatt_Limit, K"& _ 
                "reditlimit, UmsatzSteuerID, SozialversicherungsNr, Geburtstag, Nachricht_Bestelle"& _ 
                "ingang_eMail, Nachricht_Bestelleingang_SMS, Nachricht_Fehlermeldung_eMail, Nachric"& _ 
                "ht_Fehlermeldung_SMS, Nachricht_Wareneingang_eMail, Nachricht_Wareneingang_SMS, V"& _ 
                "orTextNr, SchlussTextNr, ZahlBedingNr, FirmenKunde, Rechnungskopien, Abobenachric"& _ 
                "htigungspreisKz, Auto_RechnungsErstellung, VerkehrsNr, VerlagsStammNr, Verlagsausl"& _ 
                "ieferung, [Unsere Kundennummer], Kontaktperson, BAG, VersandArt, Bestell_Verlagsau"& _ 
                "slieferung, [Franko ab], Könemann, Remissionstage, Kundendatenblatt_Gedruckt, Homepa"& _ 
                "ge, Vormerken, VNAusAdresse, Bonität, Jahresguthaben, AktuellesGuthaben, Organscha"& _ 
                "ft, Letzte_Änderung, VVAAuslieferung, BestGruppieren, MitgliedIn, Mitgliedsnummer,"& _ 
                " Anrufen, AutoBestellung, AutoBestellung_Zeit, FormVorlage01, FormVorlage02, Kunde"& _ 
                "nKartenNr, ProPositionNeueRg, LS_OhneBeschreibung, KeinAbholschein, IBAN, BIC, Bü"& _ 
                "cherGilde, MinBestellwert, MinBestellAnzahl, MinBestellwertAktion, MinBestellAnzah"& _ 
                "lAktion, Kunde_deaktiv, LS_MWSTSatz_Voll, LS_MWSTSatz_halb, MaxPosBestellMenge, Ma"& _ 
                "xPosBestellMengeAktion, AutoBestellung_ZeitSA, AuslieferungID, ModusMinBestWert, N"& _ 
                "ame3, Mahnen, Gegenkonto, Website, VerkehrsNrLieferant, SEPAMandatsreferenz, AT_St"& _ 
                "euerregistrierNr, AboOhneRabatt, MinBestellgewicht, MinBestellgewichtAktion, RgVie"& _ 
                "rNachkommaStellen, StaffelRabatt_Aktiv, Lief_Kalkulationsfaktor, AnzahlRückgaben,"& _ 
                " SummeRückgaben, Bestellung_AN, Remission_AN, Reklamation_AN, ZusammenSchlussID, T"& _ 
                "ypID, BelegArt, Abbestellung_AN, DSGVO_Vom, LieferscheinKopien, FakturaTyp, BeiRec"& _ 
                "hnungImmerPdfErstellen, VKPreisgruppe, VKPreisgruppenTyp, GLN FROM Adressen WHERE"& _ 
                " (Gruppe = @Gruppe) AND (Nummer = @Nummer)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede_Titel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrede_Titel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Strasse", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Strasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Land", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ort", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Telefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eMail", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handy", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserDefTelefonBezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserDefTelefonBezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserDefTelefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserDefTelefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Briefanrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Briefanrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zuHänden", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "zuHänden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagedatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagedatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Markiert", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Markiert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankKontoNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankKontoNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KontoInhaber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KontoInhaber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bearbeiter", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FibuKontonummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FibuKontonummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VersandBedingung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VersandBedingung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt_Limit", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt_Limit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kreditlimit", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kreditlimit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UmsatzSteuerID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UmsatzSteuerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SozialversicherungsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SozialversicherungsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Geburtstag", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Geburtstag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Bestelleingang_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Bestelleingang_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Bestelleingang_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Bestelleingang_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Fehlermeldung_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Fehlermeldung_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Fehlermeldung_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Fehlermeldung_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Wareneingang_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Wareneingang_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Wareneingang_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Wareneingang_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorTextNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorTextNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussTextNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussTextNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlBedingNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlBedingNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirmenKunde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirmenKunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnungskopien", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnungskopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbobenachrichtigungspreisKz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbobenachrichtigungspreisKz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auto_RechnungsErstellung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auto_RechnungsErstellung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerkehrsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagsStammNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagsStammNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlagsauslieferung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlagsauslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Unsere_Kundennummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Unsere Kundennummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kontaktperson", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kontaktperson", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BAG", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BAG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VersandArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VersandArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestell_Verlagsauslieferung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestell_Verlagsauslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Franko_ab", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Franko ab", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Könemann", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Könemann", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remissionstage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remissionstage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kundendatenblatt_Gedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kundendatenblatt_Gedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Homepage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Homepage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vormerken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VNAusAdresse", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VNAusAdresse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bonität", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bonität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Jahresguthaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Jahresguthaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AktuellesGuthaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AktuellesGuthaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Organschaft", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Organschaft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Letzte_Änderung", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Letzte_Änderung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VVAAuslieferung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VVAAuslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestGruppieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestGruppieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitgliedIn", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitgliedIn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mitgliedsnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mitgliedsnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrufen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrufen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung_Zeit", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung_Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormVorlage01", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormVorlage01", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormVorlage02", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormVorlage02", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenKartenNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenKartenNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProPositionNeueRg", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProPositionNeueRg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_OhneBeschreibung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_OhneBeschreibung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KeinAbholschein", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KeinAbholschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IBAN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IBAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BIC", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BIC", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BücherGilde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BücherGilde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellwert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellwert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellAnzahl", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellAnzahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellwertAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellwertAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellAnzahlAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellAnzahlAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kunde_deaktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kunde_deaktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_MWSTSatz_Voll", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_MWSTSatz_Voll", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_MWSTSatz_halb", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_MWSTSatz_halb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxPosBestellMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxPosBestellMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxPosBestellMengeAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxPosBestellMengeAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung_ZeitSA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung_ZeitSA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslieferungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslieferungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ModusMinBestWert", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ModusMinBestWert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mahnen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mahnen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gegenkonto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gegenkonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Website", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Website", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerkehrsNrLieferant", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerkehrsNrLieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SEPAMandatsreferenz", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SEPAMandatsreferenz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AT_SteuerregistrierNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AT_SteuerregistrierNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AboOhneRabatt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AboOhneRabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellgewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellgewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellgewichtAktion", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellgewichtAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RgVierNachkommaStellen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RgVierNachkommaStellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StaffelRabatt_Aktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StaffelRabatt_Aktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lief_Kalkulationsfaktor", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lief_Kalkulationsfaktor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlRückgaben", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlRückgaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SummeRückgaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SummeRückgaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellung_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellung_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remission_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remission_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reklamation_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Reklamation_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZusammenSchlussID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZusammenSchlussID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TypID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BelegArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abbestellung_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abbestellung_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DSGVO_Vom", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DSGVO_Vom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinKopien", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinKopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FakturaTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FakturaTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BeiRechnungImmerPdfErstellen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeiRechnungImmerPdfErstellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKPreisgruppe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKPreisgruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKPreisgruppenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKPreisgruppenTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GLN", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GLN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Adressen] SET [Gruppe] = @Gruppe, [Nummer] = @Nummer, [SuchName] = @SuchN"& _ 
                "ame, [Anrede] = @Anrede, [Anrede_Titel] = @Anrede_Titel, [Name1] = @Name1, [Name2"& _ 
                "] = @Name2, [Strasse] = @Strasse, [Land] = @Land, [PLZ] = @PLZ, [Ort] = @Ort, [Te"& _ 
                "lefon] = @Telefon, [Fax] = @Fax, [eMail] = @eMail, [Handy] = @Handy, [UserDefTele"& _ 
                "fonBezeichnung] = @UserDefTelefonBezeichnung, [UserDefTelefon] = @UserDefTelefon,"& _ 
                " [Briefanrede] = @Briefanrede, [zuHänden] = @zuHänden, [Bemerkung] = @Bemerkung, "& _ 
                "[Anlagedatum] = @Anlagedatum, [Markiert] = @Markiert, [BankName] = @BankName, [BL"& _ 
                "Z] = @BLZ, [BankKontoNummer] = @BankKontoNummer, [KontoInhaber] = @KontoInhaber, "& _ 
                "[Bankeinzung] = @Bankeinzung, [Bearbeiter] = @Bearbeiter, [Rabatt] = @Rabatt, [Za"& _ 
                "hlungsfrist] = @Zahlungsfrist, [Skontofrist] = @Skontofrist, [Skonto] = @Skonto, "& _ 
                "[PreisGruppe] = @PreisGruppe, [FibuKontonummer] = @FibuKontonummer, [VersandBedin"& _ 
                "gung] = @VersandBedingung, [Rabatt_Limit] = @Rabatt_Limit, [Kreditlimit] = @Kredi"& _ 
                "tlimit, [UmsatzSteuerID] = @UmsatzSteuerID, [SozialversicherungsNr] = @Sozialvers"& _ 
                "icherungsNr, [Geburtstag] = @Geburtstag, [Nachricht_Bestelleingang_eMail] = @Nach"& _ 
                "richt_Bestelleingang_eMail, [Nachricht_Bestelleingang_SMS] = @Nachricht_Bestellei"& _ 
                "ngang_SMS, [Nachricht_Fehlermeldung_eMail] = @Nachricht_Fehlermeldung_eMail, [Nac"& _ 
                "hricht_Fehlermeldung_SMS] = @Nachricht_Fehlermeldung_SMS, [Nachricht_Wareneingang"& _ 
                "_eMail] = @Nachricht_Wareneingang_eMail, [Nachricht_Wareneingang_SMS] = @Nachricht"& _ 
                "_Wareneingang_SMS, [VorTextNr] = @VorTextNr, [SchlussTextNr] = @SchlussTextNr, [Za"& _ 
                "hlBedingNr] = @ZahlBedingNr, [FirmenKunde] = @FirmenKunde, [Rechnungskopien] = @R"& _ 
                "echnungskopien, [AbobenachrichtigungspreisKz] = @AbobenachrichtigungspreisKz, [Au"& _ 
                "to_RechnungsErstellung] = @Auto_RechnungsErstellung, [VerkehrsNr] = @VerkehrsNr, "& _ 
                "[VerlagsStammNr] = @VerlagsStammNr, [Verlagsauslieferung] = @Verlagsauslieferung,"& _ 
                " [Unsere Kundennummer] = @Unsere_Kundennummer, [Kontaktperson] = @Kontaktperson, "& _ 
                "[BAG] = @BAG, [VersandArt] = @VersandArt, [Bestell_Verlagsauslieferung] = @Bestell"& _ 
                "_Verlagsauslieferung, [Franko ab] = @Franko_ab, [Könemann] = @Könemann, [Remission"& _ 
                "stage] = @Remissionstage, [Kundendatenblatt_Gedruckt] = @Kundendatenblatt_Gedruck"& _ 
                "t, [Homepage] = @Homepage, [Vormerken] = @Vormerken, [VNAusAdresse] = @VNAusAdres"& _ 
                "se, [Bonität] = @Bonität, [Jahresguthaben] = @Jahresguthaben, [AktuellesGuthaben]"& _ 
                " = @AktuellesGuthaben, [Organschaft] = @Organschaft, [Letzte_Änderung] = @Letzte_"& _ 
                "Änderung, [VVAAuslieferung] = @VVAAuslieferung, [BestGruppieren] = @BestGruppiere"& _ 
                "n, [MitgliedIn] = @MitgliedIn, [Mitgliedsnummer] = @Mitgliedsnummer, [Anrufen] = "& _ 
                "@Anrufen, [AutoBestellung] = @AutoBestellung, [AutoBestellung_Zeit] = @AutoBestel"& _ 
                "lung_Zeit, [FormVorlage01] = @FormVorlage01, [FormVorlage02] = @FormVorlage02, [K"& _ 
                "undenKartenNr] = @KundenKartenNr, [ProPositionNeueRg] = @ProPositionNeueRg, [LS_Oh"& _ 
                "neBeschreibung] = @LS_OhneBeschreibung, [KeinAbholschein] = @KeinAbholschein, [IB"& _ 
                "AN] = @IBAN, [BIC] = @BIC, [BücherGilde] = @BücherGilde, [MinBestellwert] = @MinB"& _ 
                "estellwert, [MinBestellAnzahl] = @MinBestellAnzahl, [MinBestellwertAktion] = @MinB"& _ 
                "estellwertAktion, [MinBestellAnzahlAktion] = @MinBestellAnzahlAktion, [Kunde_deak"& _ 
                "tiv] = @Kunde_deaktiv, [LS_MWSTSatz_Voll] = @LS_MWSTSatz_Voll, [LS_MWSTSatz_halb]"& _ 
                " = @LS_MWSTSatz_halb, [MaxPosBestellMenge] = @MaxPosBestellMenge, [MaxPosBestellM"& _ 
                "engeAktion] = @MaxPosBestellMengeAktion, [AutoBestellung_ZeitSA] = @AutoBestellun"& _ 
                "g_ZeitSA, [AuslieferungID] = @AuslieferungID, [ModusMinBestWert] = @ModusMinBestW"& _ 
                "ert, [Name3] = @Name3, [Mahnen] = @Mahnen, [Gegenkonto] = @Gegenkonto, [Website] "& _ 
                "= @Website, [VerkehrsNrLieferant] = @VerkehrsNrLieferant, [SEPAMandatsreferenz] ="& _ 
                " @SEPAMandatsreferenz, [AT_SteuerregistrierNr] = @AT_SteuerregistrierNr, [AboOhne"& _ 
                "Rabatt] = @AboOhneRabatt, [MinBestellgewicht] = @MinBestellgewicht, [MinBestellge"& _ 
                "wichtAktion] = @MinBestellgewichtAktion, [RgVierNachkommaStellen] = @RgVierNachko"& _ 
                "mmaStellen, [StaffelRabatt_Aktiv] = @StaffelRabatt_Aktiv, [Lief_Kalkulationsfakto"& _ 
                "r] = @Lief_Kalkulationsfaktor, [AnzahlRückgaben] = @AnzahlRückgaben, [SummeRückga"& _ 
                "ben] = @SummeRückgaben, [Bestellung_AN] = @Bestellung_AN, [Remission_AN] = @Remis"& _ 
                "sion_AN, [Reklamation_AN] = @Reklamation_AN, [ZusammenSchlussID] = @ZusammenSchlu"& _ 
                "ssID, [TypID] = @TypID, [BelegArt] = @BelegArt, [Abbestellung_AN] = @Abbestellung"& _ 
                "_AN, [DSGVO_Vom] = @DSGVO_Vom, [LieferscheinKopien] = @LieferscheinKopien, [Faktur"& _ 
                "aTyp] = @FakturaTyp, [BeiRechnungImmerPdfErstellen] = @BeiRechnungImmerPdfErstell"& _ 
                "en, [VKPreisgruppe] = @VKPreisgruppe, [VKPreisgruppenTyp] = @VKPreisgruppenTyp, [G"& _ 
                "LN] = @GLN WHERE (([Gruppe] = @Original_Gruppe) AND ([Nummer] = @Original_Nummer)"& _ 
                " AND ((@IsNull_Zeitmarke = 1 AND [Zeitmarke] IS NULL) OR ([Zeitmarke] = @Original_"& _ 
                "Zeitmarke)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT AdressID, Gruppe, Nummer, Zeitmarke, SuchName, Anr"& _ 
                "ede, Anrede_Titel, Name1, Name2, Strasse, Land, PLZ, Ort, Telefon, Fax, eMail, Ha"& _ 
                "ndy, UserDefTelefonBezeichnung, UserDefTelefon, Briefanrede, zuHänden, Bemerkung,"& _ 
                " Anlagedatum, Markiert, BankName, BLZ, BankKontoNummer, KontoInhaber, Bankeinzung"& _ 
                ", Bearbeiter, Rabatt, Zahlungsfrist, Skontofrist, Skonto, PreisGruppe, FibuKonton"& _ 
                "ummer, VersandBedingung, Rabatt_Limit, Kreditlimit, UmsatzSteuerID, Sozialversicherungs"& _ 
                "Nr, Geburtstag, Nachricht_Bestelleingang_eMail, Nachricht_Bestelleingang_SMS, Nac"& _ 
                "hricht_Fehlermeldung_eMail, Nachricht_Fehlermeldung_SMS, Nachricht_Wareneingang_e"& _ 
                "Mail, Nachricht_Wareneingang_SMS, VorTextNr, SchlussTextNr, ZahlBedingNr, FirmenK"& _ 
                "unde, Rechnungskopien, AbobenachrichtigungspreisKz, Auto_RechnungsErstellung, Ver"& _ 
                "kehrsNr, VerlagsStammNr, Verlagsauslieferung, [Unsere Kundennummer], Kontaktperso"& _ 
                "n, BAG, VersandArt, Bestell_Verlagsauslieferung, [Franko ab], Könemann, Remissions"& _ 
                "tage, Kundendatenblatt_Gedruckt, Homepage, Vormerken, VNAusAdresse, Bonität, Jahre"& _ 
                "sguthaben, AktuellesGuthaben, Organschaft, Letzte_Änderung, VVAAuslieferung, Best"& _ 
                "Gruppieren, MitgliedIn, Mitgliedsnummer, Anrufen, AutoBestellung, AutoBestellung_"& _ 
                "Zeit, FormVorlage01, FormVorlage02, KundenKartenNr, ProPositionNeueRg, LS_OhneBesc"& _ 
                "hreibung, KeinAbholschein, IBAN, BIC, BücherGilde, MinBestellwert, MinBestellAnzah"& _ 
                "l, MinBestellwertAktion, MinBestellAnzahlAktion, Kunde_deaktiv, LS_MWSTSatz_Voll,"& _ 
                " LS_MWSTSatz_halb, MaxPosBestellMenge, MaxPosBestellMengeAktion, AutoBestellung_Ze"& _ 
                "itSA, AuslieferungID, ModusMinBestWert, Name3, Mahnen, Gegenkonto, Website, Verke"& _ 
                "hrsNrLieferant, SEPAMandatsreferenz, AT_SteuerregistrierNr, AboOhneRabatt, MinBes"& _ 
                "tellgewicht, MinBestellgewichtAktion, RgVierNachkommaStellen, StaffelRabatt_Aktiv"& _ 
                ", Lief_Kalkulationsfaktor, AnzahlRückgaben, SummeRückgaben, Bestellung_AN, Remiss"& _ 
                "ion_AN, Reklamation_AN, ZusammenSchlussID, TypID, BelegArt, Abbestellung_AN, DSGV"& _ 
                "O_Vom, LieferscheinKopien, FakturaTyp, BeiRechnungImmerPdfErstellen, VKPreisgrupp"& _ 
                "e, VKPreisgruppenTyp, GLN FROM Adressen WHERE (Gruppe = @Gruppe) AND (Nummer = @N"& _ 
                "ummer)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SuchName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SuchName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrede_Titel", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrede_Titel", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name1", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name1", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name2", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name2", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Strasse", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Strasse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Land", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Land", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Ort", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Ort", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Telefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Telefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Fax", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Fax", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@eMail", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Handy", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Handy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserDefTelefonBezeichnung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserDefTelefonBezeichnung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UserDefTelefon", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UserDefTelefon", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Briefanrede", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Briefanrede", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@zuHänden", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "zuHänden", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bemerkung", Global.System.Data.SqlDbType.Text, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bemerkung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anlagedatum", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anlagedatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Markiert", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Markiert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankName", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BLZ", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BLZ", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BankKontoNummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BankKontoNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KontoInhaber", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KontoInhaber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bankeinzung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bankeinzung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bearbeiter", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bearbeiter", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Zahlungsfrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zahlungsfrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skontofrist", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Skontofrist", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Skonto", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Skonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PreisGruppe", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PreisGruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FibuKontonummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FibuKontonummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VersandBedingung", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VersandBedingung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rabatt_Limit", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rabatt_Limit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kreditlimit", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kreditlimit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UmsatzSteuerID", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UmsatzSteuerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SozialversicherungsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SozialversicherungsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Geburtstag", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Geburtstag", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Bestelleingang_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Bestelleingang_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Bestelleingang_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Bestelleingang_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Fehlermeldung_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Fehlermeldung_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Fehlermeldung_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Fehlermeldung_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Wareneingang_eMail", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Wareneingang_eMail", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nachricht_Wareneingang_SMS", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nachricht_Wareneingang_SMS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VorTextNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VorTextNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussTextNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SchlussTextNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZahlBedingNr", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZahlBedingNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FirmenKunde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FirmenKunde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Rechnungskopien", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Rechnungskopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbobenachrichtigungspreisKz", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AbobenachrichtigungspreisKz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auto_RechnungsErstellung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Auto_RechnungsErstellung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerkehrsNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerkehrsNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerlagsStammNr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerlagsStammNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Verlagsauslieferung", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Verlagsauslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Unsere_Kundennummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Unsere Kundennummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kontaktperson", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kontaktperson", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BAG", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BAG", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VersandArt", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VersandArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestell_Verlagsauslieferung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestell_Verlagsauslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Franko_ab", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Franko ab", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Könemann", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Könemann", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remissionstage", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remissionstage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kundendatenblatt_Gedruckt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kundendatenblatt_Gedruckt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Homepage", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Homepage", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Vormerken", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Vormerken", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VNAusAdresse", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VNAusAdresse", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bonität", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bonität", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Jahresguthaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Jahresguthaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AktuellesGuthaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AktuellesGuthaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Organschaft", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Organschaft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Letzte_Änderung", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Letzte_Änderung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VVAAuslieferung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VVAAuslieferung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BestGruppieren", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BestGruppieren", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MitgliedIn", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MitgliedIn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mitgliedsnummer", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mitgliedsnummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anrufen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Anrufen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung_Zeit", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung_Zeit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormVorlage01", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormVorlage01", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FormVorlage02", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FormVorlage02", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KundenKartenNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KundenKartenNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProPositionNeueRg", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProPositionNeueRg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_OhneBeschreibung", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_OhneBeschreibung", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@KeinAbholschein", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "KeinAbholschein", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IBAN", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IBAN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BIC", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BIC", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BücherGilde", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BücherGilde", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellwert", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellwert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellAnzahl", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellAnzahl", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellwertAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellwertAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellAnzahlAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellAnzahlAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Kunde_deaktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Kunde_deaktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_MWSTSatz_Voll", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_MWSTSatz_Voll", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LS_MWSTSatz_halb", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LS_MWSTSatz_halb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxPosBestellMenge", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxPosBestellMenge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MaxPosBestellMengeAktion", Global.System.Data.SqlDbType.SmallInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MaxPosBestellMengeAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AutoBestellung_ZeitSA", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AutoBestellung_ZeitSA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuslieferungID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AuslieferungID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ModusMinBestWert", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ModusMinBestWert", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Name3", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Name3", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Mahnen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Mahnen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gegenkonto", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gegenkonto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Website", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Website", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VerkehrsNrLieferant", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VerkehrsNrLieferant", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SEPAMandatsreferenz", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SEPAMandatsreferenz", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AT_SteuerregistrierNr", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AT_SteuerregistrierNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AboOhneRabatt", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AboOhneRabatt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellgewicht", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellgewicht", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MinBestellgewichtAktion", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MinBestellgewichtAktion", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RgVierNachkommaStellen", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RgVierNachkommaStellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StaffelRabatt_Aktiv", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StaffelRabatt_Aktiv", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lief_Kalkulationsfaktor", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lief_Kalkulationsfaktor", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AnzahlRückgaben", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "AnzahlRückgaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SummeRückgaben", Global.System.Data.SqlDbType.Float, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SummeRückgaben", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellung_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Bestellung_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Remission_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Remission_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Reklamation_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Reklamation_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ZusammenSchlussID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ZusammenSchlussID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TypID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TypID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BelegArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BelegArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Abbestellung_AN", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Abbestellung_AN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DSGVO_Vom", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DSGVO_Vom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LieferscheinKopien", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LieferscheinKopien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FakturaTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FakturaTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BeiRechnungImmerPdfErstellen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "BeiRechnungImmerPdfErstellen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKPreisgruppe", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKPreisgruppe", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VKPreisgruppenTyp", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "VKPreisgruppenTyp", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GLN", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "GLN", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Gruppe", Global.System.Data.SqlDbType.TinyInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Gruppe", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Nummer", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Zeitmarke", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Zeitmarke", Global.System.Data.SqlDbType.Timestamp, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Zeitmarke", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
    End Class
    
End Namespace
