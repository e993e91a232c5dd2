Namespace tblAuftrag_DruckformTableAdapters
    
    Partial Public Class Auftrag_DruckFormTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal KalkulationArt As String, ByVal Kalkulation As Global.System.Nullable(Of Double), ByVal Kalkulation_DataNorm_Art As String, ByVal Kalkulation_DataNorm_Netto As Global.System.Nullable(Of Double), ByVal LeerzeilenAnzahl As Global.System.Nullable(Of Short), ByVal MaterialLohnGetrennt As Global.System.Nullable(Of Byte), ByVal TextDruckenLang As Global.System.Nullable(Of Boolean), ByVal KundAdrDrucken As Global.System.Nullable(Of Boolean), ByVal ArtikelNrDrucken As Global.System.Nullable(Of Boolean), ByVal MengenEinheitDrucken As Global.System.Nullable(Of Boolean), ByVal BeschreibungsArtikelDruck As Global.System.Nullable(Of Boolean), ByVal PauschalPreisKZ9 As Global.System.Nullable(Of Boolean), ByVal NeuPositionieren As Global.System.Nullable(Of Boolean), ByVal ProzZuschlägeDruck As Global.System.Nullable(Of Boolean), ByVal ProzAbschlägeDruck As Global.System.Nullable(Of Boolean), ByVal ÜberträgeDruck As Global.System.Nullable(Of Short), ByVal EndSummeDrucken As Global.System.Nullable(Of Boolean), ByVal MitZuschlägen As Global.System.Nullable(Of Short), ByVal MitAbschlägen As Global.System.Nullable(Of Short), ByVal MontageDMProMin As Global.System.Nullable(Of Double), ByVal GemeinkostenVorgabe As Global.System.Nullable(Of Double), ByVal LohngebundeneKostenVorgabe As Global.System.Nullable(Of Double), ByVal AbrechnungMitTitel As Global.System.Nullable(Of Boolean), ByVal ÜbertrageProTitelZwischenSumme As Global.System.Nullable(Of Boolean), ByVal TitelZusammenVonBisSeite As Global.System.Nullable(Of Boolean), ByVal BlattNrInit As Global.System.Nullable(Of Integer), ByVal OZMASKE As String, ByVal MwSt As Global.System.Nullable(Of Byte), ByVal MatBedarfMulti As Global.System.Nullable(Of Double), ByVal Druckwährung As Global.System.Nullable(Of Short), ByVal Hauswährung As Global.System.Nullable(Of Short), ByVal AB_Netto As Global.System.Nullable(Of Boolean), ByVal OhneAB_Vorgänger As Global.System.Nullable(Of Boolean), ByVal ÜberträgeProTitel As Global.System.Nullable(Of Boolean), ByVal OhneEPGP As Global.System.Nullable(Of Boolean), ByVal TextDruckenKurz As Global.System.Nullable(Of Boolean), ByVal ME_inNeueZeile As Global.System.Nullable(Of Boolean), ByVal MengeInPaketen As Boolean, ByVal SB_Vertrag As Global.System.Nullable(Of Double), ByVal SB_Gewährleistung As Global.System.Nullable(Of Double), ByVal SBAutomatischAbziehen As Boolean, ByVal BestArtikelNrAusgabe As Global.System.Nullable(Of Short), ByVal LieferscheinMitPreis As Boolean, ByVal Par35aTextDrucken As Boolean, ByVal UnterpositionenDrucken As Boolean, ByVal DrucktexteLKZ As String, ByVal AuslösungProStdVorgabe As Global.System.Nullable(Of Double), ByVal LPreisKalkAufschlag As Global.System.Nullable(Of Double), ByVal LPreisKalkNettoAufschlag As Global.System.Nullable(Of Double), ByVal LeerzeilenInPaketen As Boolean, ByVal HierarchieSummenSplitten As Boolean, ByVal BilderDrucken As Boolean, ByVal DebitorenAbgleich As Global.System.Nullable(Of Byte), ByVal AuftBest_AD As Boolean, ByVal AuftBest_ED As Boolean, ByVal SchlussRech_AD As Boolean, ByVal SchlussRech_ED As Boolean, ByVal ABRech_AD As Boolean, ByVal ABRech_ED As Boolean, ByVal EinleitendeGAEBTexte As Boolean, ByVal MatBedarf_AD As Boolean, ByVal MatBedarf_ED As Boolean, ByVal OhneEPGP_A_EP As Boolean, ByVal OhneEPGP_E_EP As Boolean, ByVal ErweiterteABRechnungsausgabe As Boolean, ByVal SchlussRechVorABAbzugBuchen As Boolean, ByVal RohstoffeKalkulieren As Boolean, ByVal IDBankverbindung As Global.System.Nullable(Of Integer), ByVal Par35aTextDruckenLohnGesamt As Boolean) As Integer
            If (KalkulationArt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(KalkulationArt,String)
            End If
            If (Kalkulation.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Kalkulation.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Kalkulation_DataNorm_Art Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Kalkulation_DataNorm_Art,String)
            End If
            If (Kalkulation_DataNorm_Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Kalkulation_DataNorm_Netto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (LeerzeilenAnzahl.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(LeerzeilenAnzahl.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (MaterialLohnGetrennt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(MaterialLohnGetrennt.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (TextDruckenLang.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(TextDruckenLang.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (KundAdrDrucken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(KundAdrDrucken.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (ArtikelNrDrucken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(ArtikelNrDrucken.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (MengenEinheitDrucken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(MengenEinheitDrucken.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (BeschreibungsArtikelDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(BeschreibungsArtikelDruck.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (PauschalPreisKZ9.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(PauschalPreisKZ9.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NeuPositionieren.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(NeuPositionieren.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (ProzZuschlägeDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(ProzZuschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (ProzAbschlägeDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(ProzAbschlägeDruck.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (ÜberträgeDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(ÜberträgeDruck.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (EndSummeDrucken.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(EndSummeDrucken.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (MitZuschlägen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(MitZuschlägen.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (MitAbschlägen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(MitAbschlägen.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (MontageDMProMin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(MontageDMProMin.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (GemeinkostenVorgabe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(GemeinkostenVorgabe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (LohngebundeneKostenVorgabe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(LohngebundeneKostenVorgabe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (AbrechnungMitTitel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(AbrechnungMitTitel.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (ÜbertrageProTitelZwischenSumme.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(ÜbertrageProTitelZwischenSumme.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (TitelZusammenVonBisSeite.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(TitelZusammenVonBisSeite.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (BlattNrInit.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(BlattNrInit.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (OZMASKE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("OZMASKE")
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(OZMASKE,String)
            End If
            If (MwSt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(MwSt.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (MatBedarfMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(MatBedarfMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (AB_Netto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(AB_Netto.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (OhneAB_Vorgänger.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(OhneAB_Vorgänger.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (ÜberträgeProTitel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(ÜberträgeProTitel.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (OhneEPGP.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(OhneEPGP.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (TextDruckenKurz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(TextDruckenKurz.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (ME_inNeueZeile.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(ME_inNeueZeile.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(MengeInPaketen,Boolean)
            If (SB_Vertrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(SB_Vertrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (SB_Gewährleistung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(SB_Gewährleistung.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(SBAutomatischAbziehen,Boolean)
            If (BestArtikelNrAusgabe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(BestArtikelNrAusgabe.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(LieferscheinMitPreis,Boolean)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(Par35aTextDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(UnterpositionenDrucken,Boolean)
            If (DrucktexteLKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(DrucktexteLKZ,String)
            End If
            If (AuslösungProStdVorgabe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(AuslösungProStdVorgabe.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (LPreisKalkAufschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(LPreisKalkAufschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (LPreisKalkNettoAufschlag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(LPreisKalkNettoAufschlag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(LeerzeilenInPaketen,Boolean)
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(HierarchieSummenSplitten,Boolean)
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(BilderDrucken,Boolean)
            If (DebitorenAbgleich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(DebitorenAbgleich.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(AuftBest_AD,Boolean)
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(AuftBest_ED,Boolean)
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(SchlussRech_AD,Boolean)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(SchlussRech_ED,Boolean)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(ABRech_AD,Boolean)
            Me.Adapter.InsertCommand.Parameters(58).Value = CType(ABRech_ED,Boolean)
            Me.Adapter.InsertCommand.Parameters(59).Value = CType(EinleitendeGAEBTexte,Boolean)
            Me.Adapter.InsertCommand.Parameters(60).Value = CType(MatBedarf_AD,Boolean)
            Me.Adapter.InsertCommand.Parameters(61).Value = CType(MatBedarf_ED,Boolean)
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(OhneEPGP_A_EP,Boolean)
            Me.Adapter.InsertCommand.Parameters(63).Value = CType(OhneEPGP_E_EP,Boolean)
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(ErweiterteABRechnungsausgabe,Boolean)
            Me.Adapter.InsertCommand.Parameters(65).Value = CType(SchlussRechVorABAbzugBuchen,Boolean)
            Me.Adapter.InsertCommand.Parameters(66).Value = CType(RohstoffeKalkulieren,Boolean)
            If (IDBankverbindung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(IDBankverbindung.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(68).Value = CType(Par35aTextDruckenLohnGesamt,Boolean)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
