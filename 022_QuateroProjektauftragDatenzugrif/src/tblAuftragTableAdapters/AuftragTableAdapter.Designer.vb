Option Strict Off
Option Explicit On

Namespace tblAuftragTableAdapters
    
    Partial Public Class AuftragTableAdapter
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(2) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT AuftragNr, RechnungNr, Gruppe, Datum, LetzteÄnderung, Abgabetermin, Mont"& _ 
                "ageDMProMin, MontageDMProStd, KalkulationArt, Kalkulation, Kalkulation_DataNorm"& _ 
                "_Art, Kalkulation_DataNorm_Netto, KontoNummer, GegenKonto, Status, MwSt, IstGAEB"& _ 
                ", DP, KURZLANG, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             VERGAG, DVNRAG, BIETERAG, VERGAN, DVNRAN, OZMASKE, VERSDTA, LOSKZ, LVBEZ,"& _ 
                " LVDATUM, DATZUS, KZPREIS, KZLOHN, PROBEZ, AGBEZ, ANBEZ, ANZEP, BEZEITAN, BEZEPA"& _ 
                "N1, BEZEPAN2, BEZEPAN3, BEZEPAN4, BEZEPAN5, BEZEPAN6, KOSTENNR, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             LOKALIT, LOKALNR, DATUMG"& _ 
                "AEB, LBKE, AUFABFAK, AUFABDM, PAUSCH, WAEKU, WAEBEZ, UST, ANGEBOTS, SKONTO, ZAF"& _ 
                "RIST, LeerzeilenAnzahl, MaterialLohnGetrennt, TextDruckenLang, KundAdrDrucken, "& _ 
                "PlatzFürKopfFussZeilen, AbrechnungMitTitel, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             ÜbertrageProTitelZwischenSumme, "& _ 
                "ArtikelNrDrucken, MengenEinheitDrucken, PauschalPreisKZ9, PauschalArtikelDruck, "& _ 
                "NeuPositionieren, ZuschlägeInclZuschläge, BeschreibungsArtikelDruck, ProzZuschl"& _ 
                "ägeDruck, ProzAbschlägeDruck, ÜberträgeDruck, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             EndSummeDrucken, TitelZusamme"& _ 
                "nVonBisSeite, BestellungDrucken, [Für die Kalkulation], MitZuschlägen, MitAbschl"& _ 
                "ägen, GemeinkostenVorgabe, LohngebundeneKostenVorgabe, DruckFormVorlage, Bemerku"& _ 
                "ng, MatBedarfMulti, BlattNrInit, Hauswährung, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             Druckwährung, SkontoZiel, AB_Net"& _ 
                "to, OhneAB_Vorgänger, AngebotNr, GAEBeingelesen, Gewerk, Sachbearbeiter, Anzeige"& _ 
                "_AuftragNr, OhneEPGP, ÜberträgeProTitel, Entscheidung, Sonderkosten, Skonto_Kalk"& _ 
                "ulation, Bauleiter, Verkäufer, Zahlungsziel, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             AuslösungProStdVorgabe, Konto, Anza"& _ 
                "hlKopien, OZSchrittweite, ErfassDatum, ZuHänden_Kunde, ZuHänden_Anschrift, Menge"& _ 
                "nDrucken, MaterialEingeben, MaterialÜbernehmen, ANZTA, ANZTB, TextDruckenKurz, A"& _ 
                "uftBest_AD, AuftBest_ED, ME_inNeueZeile, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             MengeInPaketen, STLBKeyDrucken, Vorgab"& _ 
                "eMinutenWahl, SBAutomatischAbziehen, AnzahlDeckblattSeiten, ExterneBemerkung, Sk"& _ 
                "ontoVorABsBerechnen, AbgabeTerminErinnern, NurGesamtzusammenStellung, SB_Vertrag"& _ 
                ", SB_Gewährleistung, BearbeitungsStatus, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             BilderDrucken, RechnungGedruckt"& _ 
                ", BestArtikelNrAusgabe, StartOZ, LVBereich1, LVBereich2, LVBereich3, LVBereich4,"& _ 
                " LVBereich5, LieferscheinMitPreis, Par35aTextDrucken, UnterpositionenDrucken, NA"& _ 
                "CHTRKZUnterdrücken, RTFAlsANSIDrucken, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             VertretenDurch_Kunde, VertretenDurc"& _ 
                "h_Anschrift, InAuftragGewechselt, AngebotGesperrt, RundungVerwenden, Wechselkurs"& _ 
                ", WechselkursPJWährung, PaketDruckdarstellung, DrucktexteLKZ, SchlussRech_AD, Sc"& _ 
                "hlussRech_ED, Sonder_MatLohnGetrennt, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             LPreisKalkAufschlag, LPreisKalkNettoAuf"& _ 
                "schlag, LeerzeilenInPaketen, HierarchieSummenSplitten, DebitorenAbgleich, ABRech"& _ 
                "_AD, ABRech_ED, EinleitendeGAEBTexte, MatBedarf_AD, MatBedarf_ED, AlleHierarchie"& _ 
                "stufenAusgeben, OhneEPGP_A_EP, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             OhneEPGP_E_EP, ErweiterteABRechnungsausgabe, SchlussR"& _ 
                "echVorABAbzugBuchen, RohstoffeKalkulieren, IDBankverbindung, SystemFlags, Par35a"& _ 
                "TextDruckenLohnGesamt"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM   Auftrag"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE (Sta"& _ 
                "tus = 10) AND (1 = @Blankett) AND (Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"      "& _ 
                "       (Status = 20) AND (1 = @Angebot) AND (Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = "& _ 
                "30) AND (1 = @MatBedListe) AND (Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 40) AND "& _ 
                "(1 = @Auftrag) AND (Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 50) AND (1 = @Liefe"& _ 
                "rsch) AND (Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 60) AND (1 = @AbschRech) AND "& _ 
                "(Datum >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 70) AND (1 = @SchlussRech) AND (Datu"& _ 
                "m >= @SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 80) AND (1 = @Gutschrift) AND (Datum >= "& _ 
                "@SeitDatum) OR"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"             (Status = 90) AND (1 = @Bestellung) AND (Datum >= @Se"& _ 
                "itDatum)"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Blankett", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SeitDatum", Global.System.Data.SqlDbType.DateTime, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Datum", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Angebot", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MatBedListe", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Auftrag", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Liefersch", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AbschRech", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchlussRech", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Gutschrift", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Bestellung", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT ABRech_AD, ABRech_ED, AB_Netto, AGBEZ, ANBEZ, ANGEBOTS, ANZEP, ANZTA, ANZT"& _ 
                "B, AUFABDM, AUFABFAK, AbgabeTerminErinnern, Abgabetermin, AbrechnungMitTitel, Al"& _ 
                "leHierarchiestufenAusgeben, AngebotGesperrt, AngebotNr, AnzahlDeckblattSeiten, A"& _ 
                "nzahlKopien, Anzeige_AuftragNr, ArtikelNrDrucken, AuftBest_AD, AuftBest_ED, Auft"& _ 
                "ragNr, AuslösungProStdVorgabe, BEZEITAN, BEZEPAN1, BEZEPAN2, BEZEPAN3, BEZEPAN4,"& _ 
                " BEZEPAN5, BEZEPAN6, BIETERAG, Bauleiter, BearbeitungsStatus, Bemerkung, Beschre"& _ 
                "ibungsArtikelDruck, BestArtikelNrAusgabe, BestellungDrucken, BilderDrucken, Blat"& _ 
                "tNrInit, DATUMGAEB, DATZUS, DP, DVNRAG, DVNRAN, Datum, DebitorenAbgleich, DruckF"& _ 
                "ormVorlage, DrucktexteLKZ, Druckwährung, EinleitendeGAEBTexte, EndSummeDrucken, "& _ 
                "Entscheidung, ErfassDatum, ErweiterteABRechnungsausgabe, ExterneBemerkung, [Für "& _ 
                "die Kalkulation], GAEBeingelesen, GegenKonto, GemeinkostenVorgabe, Gewerk, Grupp"& _ 
                "e, Hauswährung, HierarchieSummenSplitten, IDBankverbindung, InAuftragGewechselt,"& _ 
                " IstGAEB, KOSTENNR, KURZLANG, KZLOHN, KZPREIS, Kalkulation, KalkulationArt, Kalk"& _ 
                "ulation_DataNorm_Art, Kalkulation_DataNorm_Netto, Konto, KontoNummer, KundAdrDru"& _ 
                "cken, LBKE, LOKALIT, LOKALNR, LOSKZ, LPreisKalkAufschlag, LPreisKalkNettoAufschl"& _ 
                "ag, LVBEZ, LVBereich1, LVBereich2, LVBereich3, LVBereich4, LVBereich5, LVDATUM, "& _ 
                "LeerzeilenAnzahl, LeerzeilenInPaketen, LetzteÄnderung, LieferscheinMitPreis, Loh"& _ 
                "ngebundeneKostenVorgabe, ME_inNeueZeile, MatBedarfMulti, MatBedarf_AD, MatBedarf"& _ 
                "_ED, MaterialEingeben, MaterialLohnGetrennt, MaterialÜbernehmen, MengeInPaketen,"& _ 
                " MengenDrucken, MengenEinheitDrucken, MitAbschlägen, MitZuschlägen, MontageDMPro"& _ 
                "Min, MontageDMProStd, MwSt, NACHTRKZUnterdrücken, NeuPositionieren, NurGesamtzu"& _ 
                "sammenStellung, OZMASKE, OZSchrittweite, OhneAB_Vorgänger, OhneEPGP, OhneEPGP_A_"& _ 
                "EP, OhneEPGP_E_EP, PAUSCH, PROBEZ, PaketDruckdarstellung, Par35aTextDrucken, Par"& _ 
                "35aTextDruckenLohnGesamt, PauschalArtikelDruck, PauschalPreisKZ9, PlatzFürKopfFu"& _ 
                "ssZeilen, ProzAbschlägeDruck, ProzZuschlägeDruck, RTFAlsANSIDrucken, RechnungGedruck"& _ 
                "t, RechnungNr, RohstoffeKalkulieren, RundungVerwenden, SBAutomatischAbziehen, SB"& _ 
                "_Gewährleistung, SB_Vertrag, SKONTO, STLBKeyDrucken, Sachbearbeiter, SchlussRech"& _ 
                "VorABAbzugBuchen, SchlussRech_AD, SchlussRech_ED, SkontoVorABsBerechnen, SkontoZ"& _ 
                "iel, Skonto_Kalkulation, Sonder_MatLohnGetrennt, Sonderkosten, StartOZ, Status, S"& _ 
                "ystemFlags, TextDruckenKurz, TextDruckenLang, TitelZusammenVonBisSeite, UST, Unte"& _ 
                "rpositionenDrucken, VERGAG, VERGAN, VERSDTA, Verkäufer, VertretenDurch_Anschrift,"& _ 
                " VertretenDurch_Kunde, VorgabeMinutenWahl, WAEBEZ, WAEKU, Wechselkurs, Wechselku"& _ 
                "rsPJWährung, ZAFRIST, Zahlungsziel, ZuHänden_Anschrift, ZuHänden_Kunde, ZuschlägeInclZ"& _ 
                "uschläge, ÜbertrageProTitelZwischenSumme, ÜberträgeDruck, ÜberträgeProTitel FROM"& _ 
                " Auftrag WHERE (Anzeige_AuftragNr = @Anzeige_AuftragNr)"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Anzeige_AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Anzeige_AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT ABRech_AD, ABRech_ED, AB_Netto, AGBEZ, ANBEZ, ANGEBOTS, ANZEP, ANZTA, ANZT"& _ 
                "B, AUFABDM, AUFABFAK, AbgabeTerminErinnern, Abgabetermin, AbrechnungMitTitel, Al"& _ 
                "leHierarchiestufenAusgeben, AngebotGesperrt, AngebotNr, AnzahlDeckblattSeiten, A"& _ 
                "nzahlKopien, Anzeige_AuftragNr, ArtikelNrDrucken, AuftBest_AD, AuftBest_ED, Auft"& _ 
                "ragNr, AuslösungProStdVorgabe, BEZEITAN, BEZEPAN1, BEZEPAN2, BEZEPAN3, BEZEPAN4,"& _ 
                " BEZEPAN5, BEZEPAN6, BIETERAG, Bauleiter, BearbeitungsStatus, Bemerkung, Beschre"& _ 
                "ibungsArtikelDruck, BestArtikelNrAusgabe, BestellungDrucken, BilderDrucken, Blat"& _ 
                "tNrInit, DATUMGAEB, DATZUS, DP, DVNRAG, DVNRAN, Datum, DebitorenAbgleich, DruckF"& _ 
                "ormVorlage, DrucktexteLKZ, Druckwährung, EinleitendeGAEBTexte, EndSummeDrucken, "& _ 
                "Entscheidung, ErfassDatum, ErweiterteABRechnungsausgabe, ExterneBemerkung, [Für "& _ 
                "die Kalkulation], GAEBeingelesen, GegenKonto, GemeinkostenVorgabe, Gewerk, Grupp"& _ 
                "e, Hauswährung, HierarchieSummenSplitten, IDBankverbindung, InAuftragGewechselt,"& _ 
                " IstGAEB, KOSTENNR, KURZLANG, KZLOHN, KZPREIS, Kalkulation, KalkulationArt, Kalk"& _ 
                "ulation_DataNorm_Art, Kalkulation_DataNorm_Netto, Konto, KontoNummer, KundAdrDru"& _ 
                "cken, LBKE, LOKALIT, LOKALNR, LOSKZ, LPreisKalkAufschlag, LPreisKalkNettoAufschl"& _ 
                "ag, LVBEZ, LVBereich1, LVBereich2, LVBereich3, LVBereich4, LVBereich5, LVDATUM, "& _ 
                "LeerzeilenAnzahl, LeerzeilenInPaketen, LetzteÄnderung, LieferscheinMitPreis, Loh"& _ 
                "ngebundeneKostenVorgabe, ME_inNeueZeile, MatBedarfMulti, MatBedarf_AD, MatBedarf"& _ 
                "_ED, MaterialEingeben, MaterialLohnGetrennt, MaterialÜbernehmen, MengeInPaketen,"& _ 
                " MengenDrucken, MengenEinheitDrucken, MitAbschlägen, MitZuschlägen, MontageDMPro"& _ 
                "Min, MontageDMProStd, MwSt, NACHTRKZUnterdrücken, NeuPositionieren, NurGesamtzu"& _ 
                "sammenStellung, OZMASKE, OZSchrittweite, OhneAB_Vorgänger, OhneEPGP, OhneEPGP_A_"& _ 
                "EP, OhneEPGP_E_EP, PAUSCH, PROBEZ, PaketDruckdarstellung, Par35aTextDrucken, Par"& _ 
                "35aTextDruckenLohnGesamt, PauschalArtikelDruck, PauschalPreisKZ9, PlatzFürKopfFu"& _ 
                "ssZeilen, ProzAbschlägeDruck, ProzZuschlägeDruck, RTFAlsANSIDrucken, RechnungGedruck"& _ 
                "t, RechnungNr, RohstoffeKalkulieren, RundungVerwenden, SBAutomatischAbziehen, SB"& _ 
                "_Gewährleistung, SB_Vertrag, SKONTO, STLBKeyDrucken, Sachbearbeiter, SchlussRech"& _ 
                "VorABAbzugBuchen, SchlussRech_AD, SchlussRech_ED, SkontoVorABsBerechnen, SkontoZ"& _ 
                "iel, Skonto_Kalkulation, Sonder_MatLohnGetrennt, Sonderkosten, StartOZ, Status, S"& _ 
                "ystemFlags, TextDruckenKurz, TextDruckenLang, TitelZusammenVonBisSeite, UST, Unte"& _ 
                "rpositionenDrucken, VERGAG, VERGAN, VERSDTA, Verkäufer, VertretenDurch_Anschrift,"& _ 
                " VertretenDurch_Kunde, VorgabeMinutenWahl, WAEBEZ, WAEKU, Wechselkurs, Wechselku"& _ 
                "rsPJWährung, ZAFRIST, Zahlungsziel, ZuHänden_Anschrift, ZuHänden_Kunde, ZuschlägeInclZ"& _ 
                "uschläge, ÜbertrageProTitelZwischenSumme, ÜberträgeDruck, ÜberträgeProTitel FROM"& _ 
                " Auftrag WHERE (AuftragNr = @AuftragNr)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@AuftragNr", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "AuftragNr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetDataByStatusAndVonDatum(ByVal Blankett As Decimal, ByVal SeitDatum As Global.System.Nullable(Of Date), ByVal Angebot As Decimal, ByVal MatBedListe As Decimal, ByVal Auftrag As Decimal, ByVal Liefersch As Decimal, ByVal AbschRech As Decimal, ByVal SchlussRech As Decimal, ByVal Gutschrift As Decimal, ByVal Bestellung As Decimal) As tblAuftrag.AuftragDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Blankett,Decimal)
            If (SeitDatum.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(SeitDatum.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Angebot,Decimal)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(MatBedListe,Decimal)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Auftrag,Decimal)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Liefersch,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(AbschRech,Decimal)
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(SchlussRech,Decimal)
            Me.Adapter.SelectCommand.Parameters(8).Value = CType(Gutschrift,Decimal)
            Me.Adapter.SelectCommand.Parameters(9).Value = CType(Bestellung,Decimal)
            Dim dataTable As tblAuftrag.AuftragDataTable = New tblAuftrag.AuftragDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAnzeigeAuftragNr(ByVal dataTable As tblAuftrag.AuftragDataTable, ByVal Anzeige_AuftragNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Anzeige_AuftragNr Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Anzeige_AuftragNr,String)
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
        Public Overloads Overridable Function GetDataByAnzeigeAuftragNr(ByVal Anzeige_AuftragNr As String) As tblAuftrag.AuftragDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            If (Anzeige_AuftragNr Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Anzeige_AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag.AuftragDataTable = New tblAuftrag.AuftragDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAuftragNr(ByVal dataTable As tblAuftrag.AuftragDataTable, ByVal AuftragNr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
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
        Public Overloads Overridable Function GetDataByAuftragNr(ByVal AuftragNr As String) As tblAuftrag.AuftragDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(AuftragNr,String)
            End If
            Dim dataTable As tblAuftrag.AuftragDataTable = New tblAuftrag.AuftragDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As tblAuftrag.AuftragDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As tblAuftrag) As Integer
            Return Me.Adapter.Update(dataSet, "Auftrag")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
    End Class
    
End Namespace
