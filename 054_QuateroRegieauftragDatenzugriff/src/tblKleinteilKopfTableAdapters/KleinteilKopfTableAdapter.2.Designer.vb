Namespace tblKleinteilKopfTableAdapters
    
    Partial Public Class KleinteilKopfTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBConnect
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(4) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        Nummer, Bezeichnung, RechnungNummer, LieferscheinNummer, AngebotsNummer, Gruppe, KundenNummer, Anrede, Name1, Name2, Name3, Strasse, PLZ, Ort, VorNummer, VorText, SchlussNummer, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         SchlussText, ZahlNummer, ZahlBedingung, ErfassungsDatum, RechnungsDatum, BuchungsDatum, SachbearbeiterNummer, LS_Gedruckt, AG_Gedruckt, RG_Gedruckt, Gebucht, Konto, GegenKonto, Rabatt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Skonto, Beschreibung, KalkulationsArt, KalkulationNettoPreis, KalkulationsMulti, Art, SkontoZiel, ZahlungZiel, VorgangsNummer, Abgeschlossen, Kopieren, Bezahlt, GutschriftsNummer, B_KundenNummer, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         B_Gruppe, B_Anrede, B_Name1, B_Name2, B_Name3, B_Strasse, B_PLZ, B_Ort, MWST, Sachbearbeiter, ArbeitsAuftragsNummer, ArbeitsauftragBemerkung, Monteur, AusstattungsNummer, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         WartungsAuftragsNummer, Hauswährung, Druckwährung, Suchname, PreisGruppe, MwstDruck, Gewerk, Telefon, B_Telefon, SonderBemerkung, VorherAnrufen, Erteilt_Am, Erteilt_Durch, Erteilt_Wie, ABA_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Kostenstelle_1, Kostenstelle_2, Termin, Zeit, Rechnungskopien, BankEinzug, Bankname, BLZ, BankKonto, KontoInhaber, ID, FälligkeitsID, InterneInfo, LagerBuchen, B_Suchname, WieBezahlt, ArbeitAnfang, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         ArbeitEnde, Mareon_Auftrag, Mareon_AuftragsTyp, Mareon_RechnungsTyp, Mareon_EPSchlüssel, Mareon_JobNummer, Mareon_InvoiceMareon, Mareon_InvoiceERP, Mareon_InvoiceAmount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Mareon_RechnungGesendet, Mareon_RechnungStatus, Mareon_Schätzkosten, ZuHändenDrucken, Kupferpreis, ProvisionsEmpfänger, ProvisionsSatz, LfdNr_Termin, P_Suchname, P_KundenNummer, P_Gruppe, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         P_Anrede, P_Name1, P_Name2, P_Name3, P_Strasse, P_PLZ, P_Ort, P_Telefon, WB_KundenNummer, WB_Gruppe, RG_GedrucktAm, AG_GedrucktAm, LS_GedrucktAm, ProjektNummer, Kommission, PDA_Status, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Datum_Abgleich, BilderDrucken, Handy, B_Handy, Leerzeilen, AB_Gedruckt, Land, B_Land, P_Land, AuftragsNummer, Para35aTextDrucken, BearbeitungSperren, AuftragErhaltenAm, AuftragGedrucktAm, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         AuftragGedruckt, VertretenDurch, GesamtBetrag, GutschriftGedrucktAm, GutschriftGedruckt, VomMonteurFreigegeben, ZurVerrechnungFreigegeben, ArbeitsAuftragGedrucktAm, ArbeitsAuftragGedruckt, Lieferdatum, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         LeistungsDatum, AktuelleTerminNr, Vor_BestellNrUnter, Vor_LangtextDrucken, Vor_ÜberträgeDrucken, Vor_MengenEinheitDrucken, Vor_MengenEinheitExtraZeile, Vor_RabattTextDrucken, Vor_VorgangsNrUnter, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Vor_VorDruckPositionieren, Vor_LSMitPreise, Vor_AbAdresseImmerDrucken, Vor_ExterneBemerkungDrucken, Vor_TeilRechnungMitMwst, Vor_Druckvorlage, Zeitmarke, Zeitspanne, MobilErfasst, ZuschlagMulti, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         ListeMulti, Vor_LeerzeilenImPaket, Termin_Dauer, Termin_Art, ArbeitenAbgeschlossen, ArbeitenNochOffen, Mareon_RealJobNummer, Mareon_Barcode, StundenberichtPDF, Mareon_estg35a, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         Mareon_Mieterschaden, Mareon_Versicherungsfall, Vor_PosWahlfrei, Mareon_RealSubUNR, Mareon_SubUNR, DurchgeführteArbeiten, HistorieText, MesswerteText, AusstattungText, Name4, B_Name4, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         SammelRgNr, IDBankverbindung, Mareon_PN, Mareon_UNR, Erinnern, ErinnerungAm, SkontoZielZuMonatsEnde, ZahlzielZuMonatsEnde, Mareon_IsPDFVorhanden, OZMASKE, StartOZ, OZSchrittweite, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "                         AW_Taktung"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM            KleinteilKopf"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ABA_Status, AB_Gedruckt, AG_Gedruckt, AG_GedrucktAm, AW_Taktung, Abgeschlossen, AktuelleTerminNr, AngebotsNummer, Anrede, ArbeitAnfang, ArbeitEnde, " & _
                "ArbeitenAbgeschlossen, ArbeitenNochOffen, ArbeitsAuftragGedruckt, ArbeitsAuftragGedrucktAm, ArbeitsAuftragsNummer, ArbeitsauftragBemerkung, Art, AuftragErhaltenAm, AuftragGedruckt, AuftragGedrucktAm, AuftragsNummer, " & _
                "AusstattungText, AusstattungsNummer, BLZ, B_Anrede, B_Gruppe, B_Handy, B_KundenNummer, B_Land, B_Name1, B_Name2, B_Name3, B_Name4, B_Ort, B_PLZ, B_Strasse, B_Suchname, B_Telefon, " & _
                "BankEinzug, BankKonto, Bankname, BearbeitungSperren, Beschreibung, Bezahlt, Bezeichnung, BilderDrucken, BuchungsDatum, Datum_Abgleich, Druckwährung, DurchgeführteArbeiten, " & _
                "ErfassungsDatum, Erinnern, ErinnerungAm, Erteilt_Am, Erteilt_Durch, Erteilt_Wie, FälligkeitsID, Gebucht, GegenKonto, GesamtBetrag, Gewerk, Gruppe, GutschriftGedruckt, GutschriftGedrucktAm, GutschriftsNummer, " & _
                "Handy, Hauswährung, HistorieText, ID, IDBankverbindung, InterneInfo, KalkulationNettoPreis, KalkulationsArt, KalkulationsMulti, Kommission, Konto, KontoInhaber, Kopieren, Kostenstelle_1, Kostenstelle_2, " & _
                "KundenNummer, Kupferpreis, LS_Gedruckt, LS_GedrucktAm, LagerBuchen, Land, Leerzeilen, LeistungsDatum, LfdNr_Termin, Lieferdatum, LieferscheinNummer, ListeMulti, MWST, " & _
                "Mareon_Auftrag, Mareon_AuftragsTyp, Mareon_Barcode, Mareon_EPSchlüssel, Mareon_InvoiceAmount, Mareon_InvoiceERP, Mareon_InvoiceMareon, Mareon_IsPDFVorhanden, Mareon_JobNummer, Mareon_Mieterschaden, " & _
                "Mareon_PN, Mareon_RealJobNummer, Mareon_RealSubUNR, Mareon_RechnungGesendet, Mareon_RechnungStatus, Mareon_RechnungsTyp, Mareon_Schätzkosten, Mareon_SubUNR, Mareon_UNR, Mareon_Versicherungsfall, Mareon_estg35a, " & _
                "MesswerteText, MobilErfasst, Monteur, MwstDruck, Name1, Name2, Name3, Name4, Nummer, OZMASKE, OZSchrittweite, Ort, PDA_Status, PLZ, P_Anrede, P_Gruppe, P_KundenNummer, P_Land, P_Name1, " & _
                "P_Name2, P_Name3, P_Ort, P_PLZ, P_Strasse, P_Suchname, P_Telefon, Para35aTextDrucken, PreisGruppe, ProjektNummer, ProvisionsEmpfänger, ProvisionsSatz, RG_Gedruckt, RG_GedrucktAm, " & _
                "Rabatt, RechnungNummer, RechnungsDatum, Rechnungskopien, Sachbearbeiter, SachbearbeiterNummer, SammelRgNr, SchlussNummer, SchlussText, Skonto, SkontoZiel, SkontoZielZuMonatsEnde, SonderBemerkung, " & _
                "StartOZ, Strasse, StundenberichtPDF, Suchname, Telefon, Termin, Termin_Art, Termin_Dauer, VertretenDurch, VomMonteurFreigegeben, VorNummer, VorText, Vor_AbAdresseImmerDrucken, Vor_BestellNrUnter, " & _
                "Vor_Druckvorlage, Vor_ExterneBemerkungDrucken, Vor_LSMitPreise, Vor_LangtextDrucken, Vor_LeerzeilenImPaket, Vor_MengenEinheitDrucken, Vor_MengenEinheitExtraZeile, Vor_PosWahlfrei, " & _
                "Vor_RabattTextDrucken, Vor_TeilRechnungMitMwst, Vor_VorDruckPositionieren, Vor_VorgangsNrUnter, Vor_ÜberträgeDrucken, VorgangsNummer, VorherAnrufen, WB_Gruppe, WB_KundenNummer, " & _
                "WartungsAuftragsNummer, WieBezahlt, ZahlBedingung, ZahlNummer, ZahlungZiel, ZahlzielZuMonatsEnde, Zeit, Zeitmarke, Zeitspanne, ZuHändenDrucken, ZurVerrechnungFreigegeben, " & _
                "ZuschlagMulti FROM KleinteilKopf WHERE (Nummer = @Nummer)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ABA_Status, AB_Gedruckt, AG_Gedruckt, AG_GedrucktAm, AW_Taktung, Abgeschlossen, AktuelleTerminNr, AngebotsNummer, Anrede, ArbeitAnfang, ArbeitEnde, " & _
                "ArbeitenAbgeschlossen, ArbeitenNochOffen, ArbeitsAuftragGedruckt, ArbeitsAuftragGedrucktAm, ArbeitsAuftragsNummer, ArbeitsauftragBemerkung, Art, AuftragErhaltenAm, AuftragGedruckt, AuftragGedrucktAm, AuftragsNummer, " & _
                "AusstattungText, AusstattungsNummer, BLZ, B_Anrede, B_Gruppe, B_Handy, B_KundenNummer, B_Land, B_Name1, B_Name2, B_Name3, B_Name4, B_Ort, B_PLZ, B_Strasse, B_Suchname, B_Telefon, " & _
                "BankEinzug, BankKonto, Bankname, BearbeitungSperren, Beschreibung, Bezahlt, Bezeichnung, BilderDrucken, BuchungsDatum, Datum_Abgleich, Druckwährung, DurchgeführteArbeiten, " & _
                "ErfassungsDatum, Erinnern, ErinnerungAm, Erteilt_Am, Erteilt_Durch, Erteilt_Wie, FälligkeitsID, Gebucht, GegenKonto, GesamtBetrag, Gewerk, Gruppe, GutschriftGedruckt, GutschriftGedrucktAm, GutschriftsNummer, " & _
                "Handy, Hauswährung, HistorieText, ID, IDBankverbindung, InterneInfo, KalkulationNettoPreis, KalkulationsArt, KalkulationsMulti, Kommission, Konto, KontoInhaber, Kopieren, Kostenstelle_1, Kostenstelle_2, " & _
                "KundenNummer, Kupferpreis, LS_Gedruckt, LS_GedrucktAm, LagerBuchen, Land, Leerzeilen, LeistungsDatum, LfdNr_Termin, Lieferdatum, LieferscheinNummer, ListeMulti, MWST, " & _
                "Mareon_Auftrag, Mareon_AuftragsTyp, Mareon_Barcode, Mareon_EPSchlüssel, Mareon_InvoiceAmount, Mareon_InvoiceERP, Mareon_InvoiceMareon, Mareon_IsPDFVorhanden, Mareon_JobNummer, Mareon_Mieterschaden, " & _
                "Mareon_PN, Mareon_RealJobNummer, Mareon_RealSubUNR, Mareon_RechnungGesendet, Mareon_RechnungStatus, Mareon_RechnungsTyp, Mareon_Schätzkosten, Mareon_SubUNR, Mareon_UNR, Mareon_Versicherungsfall, Mareon_estg35a, " & _
                "MesswerteText, MobilErfasst, Monteur, MwstDruck, Name1, Name2, Name3, Name4, Nummer, OZMASKE, OZSchrittweite, Ort, PDA_Status, PLZ, P_Anrede, P_Gruppe, P_KundenNummer, P_Land, P_Name1, " & _
                "P_Name2, P_Name3, P_Ort, P_PLZ, P_Strasse, P_Suchname, P_Telefon, Para35aTextDrucken, PreisGruppe, ProjektNummer, ProvisionsEmpfänger, ProvisionsSatz, RG_Gedruckt, RG_GedrucktAm, " & _
                "Rabatt, RechnungNummer, RechnungsDatum, Rechnungskopien, Sachbearbeiter, SachbearbeiterNummer, SammelRgNr, SchlussNummer, SchlussText, Skonto, SkontoZiel, SkontoZielZuMonatsEnde, SonderBemerkung, " & _
                "StartOZ, Strasse, StundenberichtPDF, Suchname, Telefon, Termin, Termin_Art, Termin_Dauer, VertretenDurch, VomMonteurFreigegeben, VorNummer, VorText, Vor_AbAdresseImmerDrucken, Vor_BestellNrUnter, " & _
                "Vor_Druckvorlage, Vor_ExterneBemerkungDrucken, Vor_LSMitPreise, Vor_LangtextDrucken, Vor_LeerzeilenImPaket, Vor_MengenEinheitDrucken, Vor_MengenEinheitExtraZeile, Vor_PosWahlfrei, " & _
                "Vor_RabattTextDrucken, Vor_TeilRechnungMitMwst, Vor_VorDruckPositionieren, Vor_VorgangsNrUnter, Vor_ÜberträgeDrucken, VorgangsNummer, VorherAnrufen, WB_Gruppe, WB_KundenNummer, " & _
                "WartungsAuftragsNummer, WieBezahlt, ZahlBedingung, ZahlNummer, ZahlungZiel, ZahlzielZuMonatsEnde, Zeit, Zeitmarke, Zeitspanne, ZuHändenDrucken, ZurVerrechnungFreigegeben, " & _
                "ZuschlagMulti FROM KleinteilKopf WHERE (Nummer = @Nummer) AND (ProjektNummer = @ProjektNummer)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Nummer", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Nummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProjektNummer", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT ABA_Status, AB_Gedruckt, AG_Gedruckt, AG_GedrucktAm, AW_Taktung, Abgeschlossen, AktuelleTerminNr, AngebotsNummer, Anrede, ArbeitAnfang, ArbeitEnde, " & _
                "ArbeitenAbgeschlossen, ArbeitenNochOffen, ArbeitsAuftragGedruckt, ArbeitsAuftragGedrucktAm, ArbeitsAuftragsNummer, ArbeitsauftragBemerkung, Art, AuftragErhaltenAm, AuftragGedruckt, AuftragGedrucktAm, AuftragsNummer, " & _
                "AusstattungText, AusstattungsNummer, BLZ, B_Anrede, B_Gruppe, B_Handy, B_KundenNummer, B_Land, B_Name1, B_Name2, B_Name3, B_Name4, B_Ort, B_PLZ, B_Strasse, B_Suchname, B_Telefon, " & _
                "BankEinzug, BankKonto, Bankname, BearbeitungSperren, Beschreibung, Bezahlt, Bezeichnung, BilderDrucken, BuchungsDatum, Datum_Abgleich, Druckwährung, DurchgeführteArbeiten, " & _
                "ErfassungsDatum, Erinnern, ErinnerungAm, Erteilt_Am, Erteilt_Durch, Erteilt_Wie, FälligkeitsID, Gebucht, GegenKonto, GesamtBetrag, Gewerk, Gruppe, GutschriftGedruckt, GutschriftGedrucktAm, GutschriftsNummer, " & _
                "Handy, Hauswährung, HistorieText, ID, IDBankverbindung, InterneInfo, KalkulationNettoPreis, KalkulationsArt, KalkulationsMulti, Kommission, Konto, KontoInhaber, Kopieren, Kostenstelle_1, Kostenstelle_2, " & _
                "KundenNummer, Kupferpreis, LS_Gedruckt, LS_GedrucktAm, LagerBuchen, Land, Leerzeilen, LeistungsDatum, LfdNr_Termin, Lieferdatum, LieferscheinNummer, ListeMulti, MWST, " & _
                "Mareon_Auftrag, Mareon_AuftragsTyp, Mareon_Barcode, Mareon_EPSchlüssel, Mareon_InvoiceAmount, Mareon_InvoiceERP, Mareon_InvoiceMareon, Mareon_IsPDFVorhanden, Mareon_JobNummer, Mareon_Mieterschaden, " & _
                "Mareon_PN, Mareon_RealJobNummer, Mareon_RealSubUNR, Mareon_RechnungGesendet, Mareon_RechnungStatus, Mareon_RechnungsTyp, Mareon_Schätzkosten, Mareon_SubUNR, Mareon_UNR, Mareon_Versicherungsfall, Mareon_estg35a, " & _
                "MesswerteText, MobilErfasst, Monteur, MwstDruck, Name1, Name2, Name3, Name4, Nummer, OZMASKE, OZSchrittweite, Ort, PDA_Status, PLZ, P_Anrede, P_Gruppe, P_KundenNummer, P_Land, P_Name1, " & _
                "P_Name2, P_Name3, P_Ort, P_PLZ, P_Strasse, P_Suchname, P_Telefon, Para35aTextDrucken, PreisGruppe, ProjektNummer, ProvisionsEmpfänger, ProvisionsSatz, RG_Gedruckt, RG_GedrucktAm, " & _
                "Rabatt, RechnungNummer, RechnungsDatum, Rechnungskopien, Sachbearbeiter, SachbearbeiterNummer, SammelRgNr, SchlussNummer, SchlussText, Skonto, SkontoZiel, SkontoZielZuMonatsEnde, SonderBemerkung, " & _
                "StartOZ, Strasse, StundenberichtPDF, Suchname, Telefon, Termin, Termin_Art, Termin_Dauer, VertretenDurch, VomMonteurFreigegeben, VorNummer, VorText, Vor_AbAdresseImmerDrucken, Vor_BestellNrUnter, " & _
                "Vor_Druckvorlage, Vor_ExterneBemerkungDrucken, Vor_LSMitPreise, Vor_LangtextDrucken, Vor_LeerzeilenImPaket, Vor_MengenEinheitDrucken, Vor_MengenEinheitExtraZeile, Vor_PosWahlfrei, " & _
                "Vor_RabattTextDrucken, Vor_TeilRechnungMitMwst, Vor_VorDruckPositionieren, Vor_VorgangsNrUnter, Vor_ÜberträgeDrucken, VorgangsNummer, VorherAnrufen, WB_Gruppe, WB_KundenNummer, " & _
                "WartungsAuftragsNummer, WieBezahlt, ZahlBedingung, ZahlNummer, ZahlungZiel, ZahlzielZuMonatsEnde, Zeit, Zeitmarke, Zeitspanne, ZuHändenDrucken, ZurVerrechnungFreigegeben, " & _
                "ZuschlagMulti FROM KleinteilKopf WHERE (ProjektNummer = @ProjektNummer) AND (@ProjektNummer <> '')"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProjektNummer", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "ProjektNummer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT Nummer, Bezeichnung, RechnungNummer, LieferscheinNummer, AngebotsNummer, Gruppe, KundenNummer, Anrede, Name1, Name2, Name3, Strasse, PLZ, Ort, VorNummer, VorText, SchlussNummer, SchlussText, ZahlNummer, ZahlBedingung, ErfassungsDatum, RechnungsDatum, BuchungsDatum, SachbearbeiterNummer, LS_Gedruckt, AG_Gedruckt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         RG_Gedruckt, Gebucht, Konto, GegenKonto, Rabatt, Skonto, Beschreibung, KalkulationsArt, KalkulationNettoPreis, KalkulationsMulti, Art, SkontoZiel, ZahlungZiel, VorgangsNummer, Abgeschlossen, Kopieren, Bezahlt, GutschriftsNummer, B_KundenNummer, B_Gruppe, B_Anrede, B_Name1, B_Name2, B_Name3, B_Strasse, B_PLZ, B_Ort, MWST, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         Sachbearbeiter, ArbeitsAuftragsNummer, ArbeitsauftragBemerkung, Monteur, AusstattungsNummer, WartungsAuftragsNummer, Hauswährung, Druckwährung, Suchname, PreisGruppe, MwstDruck, Gewerk, Telefon, B_Telefon, SonderBemerkung, VorherAnrufen, Erteilt_Am, Erteilt_Durch, Erteilt_Wie, ABA_Status, Kostenstelle_1, Kostenstelle_2, Termin, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         Zeit, Rechnungskopien, BankEinzug, Bankname, BLZ, BankKonto, KontoInhaber, ID, FälligkeitsID, InterneInfo, LagerBuchen, B_Suchname, WieBezahlt, ArbeitAnfang, ArbeitEnde, Mareon_Auftrag, Mareon_AuftragsTyp, Mareon_RechnungsTyp, Mareon_EPSchlüssel, Mareon_JobNummer, Mareon_InvoiceMareon, Mareon_InvoiceERP, Mareon_InvoiceAmount, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         Mareon_RechnungGesendet, Mareon_RechnungStatus, Mareon_Schätzkosten, ZuHändenDrucken, Kupferpreis, ProvisionsEmpfänger, ProvisionsSatz, LfdNr_Termin, P_Suchname, P_KundenNummer, P_Gruppe, P_Anrede, P_Name1, P_Name2, P_Name3, P_Strasse, P_PLZ, P_Ort, P_Telefon, WB_KundenNummer, WB_Gruppe, RG_GedrucktAm, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         AG_GedrucktAm, LS_GedrucktAm, ProjektNummer, Kommission, PDA_Status, Datum_Abgleich, BilderDrucken, Handy, B_Handy, Leerzeilen, AB_Gedruckt, Land, B_Land, P_Land, AuftragsNummer, Para35aTextDrucken, BearbeitungSperren, AuftragErhaltenAm, AuftragGedrucktAm, AuftragGedruckt, VertretenDurch, GesamtBetrag, GutschriftGedrucktAm, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         GutschriftGedruckt, VomMonteurFreigegeben, ZurVerrechnungFreigegeben, ArbeitsAuftragGedrucktAm, ArbeitsAuftragGedruckt, Lieferdatum, LeistungsDatum, AktuelleTerminNr, Vor_BestellNrUnter, Vor_LangtextDrucken, Vor_ÜberträgeDrucken, Vor_MengenEinheitDrucken, Vor_MengenEinheitExtraZeile, Vor_RabattTextDrucken, Vor_VorgangsNrUnter, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         Vor_VorDruckPositionieren, Vor_LSMitPreise, Vor_AbAdresseImmerDrucken, Vor_ExterneBemerkungDrucken, Vor_TeilRechnungMitMwst, Vor_Druckvorlage, Zeitmarke, Zeitspanne, MobilErfasst, ZuschlagMulti, ListeMulti, Vor_LeerzeilenImPaket, Termin_Dauer, Termin_Art, ArbeitenAbgeschlossen, ArbeitenNochOffen, Mareon_RealJobNummer, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         Mareon_Barcode, StundenberichtPDF, Mareon_estg35a, Mareon_Mieterschaden, Mareon_Versicherungsfall, Vor_PosWahlfrei, Mareon_RealSubUNR, Mareon_SubUNR, DurchgeführteArbeiten, HistorieText, MesswerteText, AusstattungText, Name4, B_Name4, SammelRgNr, IDBankverbindung, Mareon_PN, Mareon_UNR, Erinnern, ErinnerungAm, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         SkontoZielZuMonatsEnde, ZahlzielZuMonatsEnde, Mareon_IsPDFVorhanden, OZMASKE, StartOZ, OZSchrittweite, AW_Taktung"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "FROM  KleinteilKopf"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "WHERE ErfassungsDatum >= @Erfassungsdatum AND ((Art = 1) AND (RG_Gedruckt = 0) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         (Art = 3) AND (RG_Gedruckt = 0) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         (Art = 7) AND (RG_Gedruckt = 0) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _
                "         (Art = 5) AND (ArbeitsAuftragGedruckt = 0))"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Erfassungsdatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "ErfassungsDatum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As tblKleinteilKopf.KleinteilKopfDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As tblKleinteilKopf.KleinteilKopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As tblKleinteilKopf.KleinteilKopfDataTable = New tblKleinteilKopf.KleinteilKopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblKleinteilKopf.KleinteilKopfDataTable, ByVal Nummer As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByAuftragNr(ByVal Nummer As String) As tblKleinteilKopf.KleinteilKopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            Dim dataTable As tblKleinteilKopf.KleinteilKopfDataTable = New tblKleinteilKopf.KleinteilKopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        ''' <summary>The small orders booked to a project (command 3).</summary>
        Public Overloads Overridable Function GetDataByProjektNummer(ByVal ProjektNummer As String) As tblKleinteilKopf.KleinteilKopfDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = If(ProjektNummer, CType(Global.System.DBNull.Value, Object))
            Dim dataTable As tblKleinteilKopf.KleinteilKopfDataTable = New tblKleinteilKopf.KleinteilKopfDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
