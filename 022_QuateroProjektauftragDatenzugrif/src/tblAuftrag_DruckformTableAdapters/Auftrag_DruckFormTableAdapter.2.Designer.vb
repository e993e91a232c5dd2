Option Strict Off
Option Explicit On


Namespace tblAuftrag_DruckformTableAdapters
    
    Partial Public Class Auftrag_DruckFormTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal KalkulationArt As String, ByVal Kalkulation As Global.System.Nullable(Of Double), ByVal Kalkulation_DataNorm_Art As String, ByVal Kalkulation_DataNorm_Netto As Global.System.Nullable(Of Double), ByVal LeerzeilenAnzahl As Global.System.Nullable(Of Short), ByVal MaterialLohnGetrennt As Global.System.Nullable(Of Byte), ByVal TextDruckenLang As Global.System.Nullable(Of Boolean), ByVal KundAdrDrucken As Global.System.Nullable(Of Boolean), ByVal ArtikelNrDrucken As Global.System.Nullable(Of Boolean), ByVal MengenEinheitDrucken As Global.System.Nullable(Of Boolean), ByVal BeschreibungsArtikelDruck As Global.System.Nullable(Of Boolean), ByVal PauschalPreisKZ9 As Global.System.Nullable(Of Boolean), ByVal NeuPositionieren As Global.System.Nullable(Of Boolean), ByVal ProzZuschlägeDruck As Global.System.Nullable(Of Boolean), ByVal ProzAbschlägeDruck As Global.System.Nullable(Of Boolean), ByVal ÜberträgeDruck As Global.System.Nullable(Of Short), ByVal EndSummeDrucken As Global.System.Nullable(Of Boolean), ByVal MitZuschlägen As Global.System.Nullable(Of Short), ByVal MitAbschlägen As Global.System.Nullable(Of Short), ByVal MontageDMProMin As Global.System.Nullable(Of Double), ByVal GemeinkostenVorgabe As Global.System.Nullable(Of Double), ByVal LohngebundeneKostenVorgabe As Global.System.Nullable(Of Double), ByVal AbrechnungMitTitel As Global.System.Nullable(Of Boolean), ByVal ÜbertrageProTitelZwischenSumme As Global.System.Nullable(Of Boolean), ByVal TitelZusammenVonBisSeite As Global.System.Nullable(Of Boolean), ByVal BlattNrInit As Global.System.Nullable(Of Integer), ByVal OZMASKE As String, ByVal MwSt As Global.System.Nullable(Of Byte), ByVal MatBedarfMulti As Global.System.Nullable(Of Double), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal AB_Netto As Global.System.Nullable(Of Boolean), ByVal OhneAB_Vorgänger As Global.System.Nullable(Of Boolean), ByVal ÜberträgeProTitel As Global.System.Nullable(Of Boolean), ByVal OhneEPGP As Global.System.Nullable(Of Boolean), ByVal TextDruckenKurz As Global.System.Nullable(Of Boolean), ByVal ME_inNeueZeile As Global.System.Nullable(Of Boolean), ByVal MengeInPaketen As Boolean, ByVal SB_Vertrag As Global.System.Nullable(Of Double), ByVal SB_Gewährleistung As Global.System.Nullable(Of Double), ByVal SBAutomatischAbziehen As Boolean, ByVal BestArtikelNrAusgabe As Global.System.Nullable(Of Short), ByVal LieferscheinMitPreis As Boolean, ByVal Par35aTextDrucken As Boolean, ByVal UnterpositionenDrucken As Boolean, ByVal DrucktexteLKZ As String, ByVal AuslösungProStdVorgabe As Global.System.Nullable(Of Double), ByVal LPreisKalkAufschlag As Global.System.Nullable(Of Double), ByVal LPreisKalkNettoAufschlag As Global.System.Nullable(Of Double), ByVal LeerzeilenInPaketen As Boolean, ByVal HierarchieSummenSplitten As Boolean, ByVal BilderDrucken As Boolean, ByVal DebitorenAbgleich As Global.System.Nullable(Of Byte), ByVal AuftBest_AD As Boolean, ByVal AuftBest_ED As Boolean, ByVal SchlussRech_AD As Boolean, ByVal SchlussRech_ED As Boolean, ByVal ABRech_AD As Boolean, ByVal ABRech_ED As Boolean, ByVal EinleitendeGAEBTexte As Boolean, ByVal MatBedarf_AD As Boolean, ByVal MatBedarf_ED As Boolean, ByVal OhneEPGP_A_EP As Boolean, ByVal OhneEPGP_E_EP As Boolean, ByVal ErweiterteABRechnungsausgabe As Boolean, ByVal SchlussRechVorABAbzugBuchen As Boolean, ByVal RohstoffeKalkulieren As Boolean, ByVal IDBankverbindung As Global.System.Nullable(Of Integer), ByVal Par35aTextDruckenLohnGesamt As Boolean, ByVal Original_ID As Integer, ByVal Original_KalkulationArt As String, ByVal Original_Kalkulation As Global.System.Nullable(Of Double), ByVal Original_Kalkulation_DataNorm_Art As String, ByVal Original_Kalkulation_DataNorm_Netto As Global.System.Nullable(Of Double), ByVal Original_LeerzeilenAnzahl As Global.System.Nullable(Of Short), ByVal Original_MaterialLohnGetrennt As Global.System.Nullable(Of Byte), ByVal Original_TextDruckenLang As Global.System.Nullable(Of Boolean), ByVal Original_KundAdrDrucken As Global.System.Nullable(Of Boolean), ByVal Original_ArtikelNrDrucken As Global.System.Nullable(Of Boolean), ByVal Original_MengenEinheitDrucken As Global.System.Nullable(Of Boolean), ByVal Original_BeschreibungsArtikelDruck As Global.System.Nullable(Of Boolean), ByVal Original_PauschalPreisKZ9 As Global.System.Nullable(Of Boolean), ByVal Original_NeuPositionieren As Global.System.Nullable(Of Boolean), ByVal Original_ProzZuschlägeDruck As Global.System.Nullable(Of Boolean), ByVal Original_ProzAbschlägeDruck As Global.System.Nullable(Of Boolean), ByVal Original_ÜberträgeDruck As Global.System.Nullable(Of Short), ByVal Original_EndSummeDrucken As Global.System.Nullable(Of Boolean), ByVal Original_MitZuschlägen As Global.System.Nullable(Of Short), ByVal Original_MitAbschlägen As Global.System.Nullable(Of Short), ByVal Original_MontageDMProMin As Global.System.Nullable(Of Double), ByVal Original_GemeinkostenVorgabe As Global.System.Nullable(Of Double), ByVal Original_LohngebundeneKostenVorgabe As Global.System.Nullable(Of Double), ByVal Original_AbrechnungMitTitel As Global.System.Nullable(Of Boolean), ByVal Original_ÜbertrageProTitelZwischenSumme As Global.System.Nullable(Of Boolean), ByVal Original_TitelZusammenVonBisSeite As Global.System.Nullable(Of Boolean), ByVal Original_BlattNrInit As Global.System.Nullable(Of Integer), ByVal Original_OZMASKE As String, ByVal Original_MwSt As Global.System.Nullable(Of Byte), ByVal Original_MatBedarfMulti As Global.System.Nullable(Of Double), ByVal Original_Druckwährung As Global.System.Nullable(Of Short), ByVal Original_Hauswährung As Global.System.Nullable(Of Short), ByVal Original_AB_Netto As Global.System.Nullable(Of Boolean), ByVal Original_OhneAB_Vorgänger As Global.System.Nullable(Of Boolean), ByVal Original_ÜberträgeProTitel As Global.System.Nullable(Of Boolean), ByVal Original_OhneEPGP As Global.System.Nullable(Of Boolean), ByVal Original_TextDruckenKurz As Global.System.Nullable(Of Boolean), ByVal Original_ME_inNeueZeile As Global.System.Nullable(Of Boolean), ByVal Original_MengeInPaketen As Boolean, ByVal Original_SB_Vertrag As Global.System.Nullable(Of Double), ByVal Original_SB_Gewährleistung As Global.System.Nullable(Of Double), ByVal Original_SBAutomatischAbziehen As Boolean, ByVal Original_BestArtikelNrAusgabe As Global.System.Nullable(Of Short), ByVal Original_LieferscheinMitPreis As Boolean, ByVal Original_Par35aTextDrucken As Boolean, ByVal Original_UnterpositionenDrucken As Boolean, ByVal Original_DrucktexteLKZ As String, ByVal Original_AuslösungProStdVorgabe As Global.System.Nullable(Of Double), ByVal Original_LPreisKalkAufschlag As Global.System.Nullable(Of Double), ByVal Original_LPreisKalkNettoAufschlag As Global.System.Nullable(Of Double), ByVal Original_LeerzeilenInPaketen As Boolean, ByVal Original_HierarchieSummenSplitten As Boolean, ByVal Original_BilderDrucken As Boolean, ByVal Original_DebitorenAbgleich As Global.System.Nullable(Of Byte), ByVal Original_AuftBest_AD As Boolean, ByVal Original_AuftBest_ED As Boolean, ByVal Original_SchlussRech_AD As Boolean, ByVal Original_SchlussRech_ED As Boolean, ByVal Original_ABRech_AD As Boolean, ByVal Original_ABRech_ED As Boolean, ByVal Original_EinleitendeGAEBTexte As Boolean, ByVal Original_MatBedarf_AD As Boolean, ByVal Original_MatBedarf_ED As Boolean, ByVal Original_OhneEPGP_A_EP As Boolean, ByVal Original_OhneEPGP_E_EP As Boolean, ByVal Original_ErweiterteABRechnungsausgabe As Boolean, ByVal Original_SchlussRechVorABAbzugBuchen As Boolean, ByVal Original_RohstoffeKalkulieren As Boolean, ByVal Original_IDBankverbindung As Global.System.Nullable(Of Integer), ByVal Original_Par35aTextDruckenLohnGesamt As Boolean, ByVal ID As Integer) As Integer
            If (KalkulationArt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KalkulationArt,String)
            End If
            If (Kalkulation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Kalkulation.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Kalkulation_DataNorm_Art Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Kalkulation_DataNorm_Art,String)
            End If
            If (Kalkulation_DataNorm_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Kalkulation_DataNorm_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (LeerzeilenAnzahl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LeerzeilenAnzahl.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (MaterialLohnGetrennt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(MaterialLohnGetrennt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (TextDruckenLang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(TextDruckenLang.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (KundAdrDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(KundAdrDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (ArtikelNrDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(ArtikelNrDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (MengenEinheitDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(MengenEinheitDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (BeschreibungsArtikelDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(BeschreibungsArtikelDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (PauschalPreisKZ9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(PauschalPreisKZ9.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NeuPositionieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(NeuPositionieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (ProzZuschlägeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(ProzZuschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (ProzAbschlägeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ProzAbschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (ÜberträgeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(ÜberträgeDruck.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (EndSummeDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(EndSummeDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (MitZuschlägen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(MitZuschlägen.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (MitAbschlägen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(MitAbschlägen.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (MontageDMProMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(MontageDMProMin.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (GemeinkostenVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(GemeinkostenVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneKostenVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(LohngebundeneKostenVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (AbrechnungMitTitel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(AbrechnungMitTitel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (ÜbertrageProTitelZwischenSumme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(ÜbertrageProTitelZwischenSumme.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (TitelZusammenVonBisSeite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(TitelZusammenVonBisSeite.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (BlattNrInit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(BlattNrInit.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (OZMASKE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OZMASKE")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(OZMASKE,String)
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(MwSt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (MatBedarfMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(MatBedarfMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (AB_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(AB_Netto.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (OhneAB_Vorgänger.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(OhneAB_Vorgänger.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (ÜberträgeProTitel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(ÜberträgeProTitel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (OhneEPGP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(OhneEPGP.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (TextDruckenKurz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(TextDruckenKurz.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (ME_inNeueZeile.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(ME_inNeueZeile.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(MengeInPaketen,Boolean)
            If (SB_Vertrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(SB_Vertrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (SB_Gewährleistung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(SB_Gewährleistung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(SBAutomatischAbziehen,Boolean)
            If (BestArtikelNrAusgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(BestArtikelNrAusgabe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(LieferscheinMitPreis,Boolean)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Par35aTextDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(UnterpositionenDrucken,Boolean)
            If (DrucktexteLKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(DrucktexteLKZ,String)
            End If
            If (AuslösungProStdVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(AuslösungProStdVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (LPreisKalkAufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(LPreisKalkAufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (LPreisKalkNettoAufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(LPreisKalkNettoAufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(LeerzeilenInPaketen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(HierarchieSummenSplitten,Boolean)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(BilderDrucken,Boolean)
            If (DebitorenAbgleich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(DebitorenAbgleich.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(AuftBest_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(AuftBest_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(SchlussRech_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(SchlussRech_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(ABRech_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(ABRech_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(EinleitendeGAEBTexte,Boolean)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(MatBedarf_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(MatBedarf_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(OhneEPGP_A_EP,Boolean)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(OhneEPGP_E_EP,Boolean)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(ErweiterteABRechnungsausgabe,Boolean)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(SchlussRechVorABAbzugBuchen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(RohstoffeKalkulieren,Boolean)
            If (IDBankverbindung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(IDBankverbindung.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Par35aTextDruckenLohnGesamt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_ID,Integer)
            If (Original_KalkulationArt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_KalkulationArt,String)
            End If
            If (Original_Kalkulation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Kalkulation.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_Kalkulation_DataNorm_Art Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Kalkulation_DataNorm_Art,String)
            End If
            If (Original_Kalkulation_DataNorm_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Kalkulation_DataNorm_Netto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_LeerzeilenAnzahl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_LeerzeilenAnzahl.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_MaterialLohnGetrennt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_MaterialLohnGetrennt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_TextDruckenLang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_TextDruckenLang.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_KundAdrDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_KundAdrDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (Original_ArtikelNrDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_ArtikelNrDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_MengenEinheitDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_MengenEinheitDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_BeschreibungsArtikelDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_BeschreibungsArtikelDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_PauschalPreisKZ9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_PauschalPreisKZ9.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_NeuPositionieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_NeuPositionieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            End If
            If (Original_ProzZuschlägeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_ProzZuschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            End If
            If (Original_ProzAbschlägeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_ProzAbschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            If (Original_ÜberträgeDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_ÜberträgeDruck.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            If (Original_EndSummeDrucken.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_EndSummeDrucken.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            If (Original_MitZuschlägen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_MitZuschlägen.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            If (Original_MitAbschlägen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_MitAbschlägen.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_MontageDMProMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_MontageDMProMin.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (Original_GemeinkostenVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_GemeinkostenVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_LohngebundeneKostenVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_LohngebundeneKostenVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_AbrechnungMitTitel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_AbrechnungMitTitel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_ÜbertrageProTitelZwischenSumme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_ÜbertrageProTitelZwischenSumme.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Original_TitelZusammenVonBisSeite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_TitelZusammenVonBisSeite.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (Original_BlattNrInit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_BlattNrInit.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_OZMASKE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_OZMASKE")
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_OZMASKE,String)
            End If
            If (Original_MwSt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_MwSt.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (Original_MatBedarfMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_MatBedarfMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (Original_Druckwährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_Druckwährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (Original_Hauswährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_Hauswährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            End If
            If (Original_AB_Netto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_AB_Netto.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneAB_Vorgänger.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_OhneAB_Vorgänger.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            End If
            If (Original_ÜberträgeProTitel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_ÜberträgeProTitel.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            End If
            If (Original_OhneEPGP.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_OhneEPGP.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_TextDruckenKurz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_TextDruckenKurz.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            End If
            If (Original_ME_inNeueZeile.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_ME_inNeueZeile.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_MengeInPaketen,Boolean)
            If (Original_SB_Vertrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_SB_Vertrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_SB_Gewährleistung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_SB_Gewährleistung.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_SBAutomatischAbziehen,Boolean)
            If (Original_BestArtikelNrAusgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_BestArtikelNrAusgabe.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_LieferscheinMitPreis,Boolean)
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_Par35aTextDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_UnterpositionenDrucken,Boolean)
            If (Original_DrucktexteLKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_DrucktexteLKZ,String)
            End If
            If (Original_AuslösungProStdVorgabe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_AuslösungProStdVorgabe.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(157).Value = Global.System.DBNull.Value
            End If
            If (Original_LPreisKalkAufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_LPreisKalkAufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = Global.System.DBNull.Value
            End If
            If (Original_LPreisKalkNettoAufschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_LPreisKalkNettoAufschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_LeerzeilenInPaketen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_HierarchieSummenSplitten,Boolean)
            Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_BilderDrucken,Boolean)
            If (Original_DebitorenAbgleich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_DebitorenAbgleich.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_AuftBest_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_AuftBest_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_SchlussRech_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_SchlussRech_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_ABRech_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_ABRech_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_EinleitendeGAEBTexte,Boolean)
            Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_MatBedarf_AD,Boolean)
            Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_MatBedarf_ED,Boolean)
            Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_OhneEPGP_A_EP,Boolean)
            Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_OhneEPGP_E_EP,Boolean)
            Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_ErweiterteABRechnungsausgabe,Boolean)
            Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Original_SchlussRechVorABAbzugBuchen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_RohstoffeKalkulieren,Boolean)
            If (Original_IDBankverbindung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_IDBankverbindung.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(183).Value = CType(Original_Par35aTextDruckenLohnGesamt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(184).Value = CType(ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
