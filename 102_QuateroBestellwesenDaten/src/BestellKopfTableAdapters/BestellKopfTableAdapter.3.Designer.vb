Option Strict Off
Option Explicit On

Namespace BestellKopfTableAdapters
    
    Partial Public Class BestellKopfTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Nummer As String, ByVal Bezeichnung As String, ByVal HKZ As String, ByVal Gruppe As Global.System.Nullable(Of Byte), ByVal KundenNummer As Global.System.Nullable(Of Integer), ByVal Anrede As String, ByVal Name1 As String, ByVal Name2 As String, ByVal Name3 As String, ByVal Strasse As String, ByVal PLZ As String, ByVal Ort As String, ByVal VorNummer As String, ByVal VorText As String, ByVal SchlussNummer As String, ByVal SchlussText As String, ByVal ZahlNummer As String, ByVal ZahlBedingung As String, ByVal ErfassungsDatum As Global.System.Nullable(Of Date), ByVal LieferDatum As Global.System.Nullable(Of Date), ByVal BestellDatum As Global.System.Nullable(Of Date), ByVal BS_Gedruckt As Boolean, ByVal Ware_Eingegangen As Boolean, ByVal Lieferung_Ueberfaellig As Boolean, ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Skonto As Global.System.Nullable(Of Double), ByVal Beschreibung As String, ByVal Art As Global.System.Nullable(Of Integer), ByVal SkontoZiel As Global.System.Nullable(Of Short), ByVal ZahlungZiel As Global.System.Nullable(Of Short), ByVal Abgeschlossen As Boolean, ByVal Kopieren As Boolean, ByVal Preisgruppe As String, ByVal Land As String, ByVal BestellBetrag As Global.System.Nullable(Of Double), ByVal SuchName As String, ByVal EuroBestellung As Global.System.Nullable(Of Boolean), ByVal HausWährung As Global.System.Nullable(Of Short), ByVal DruckWährung As Global.System.Nullable(Of Short), ByVal B_KundenNummer As Global.System.Nullable(Of Integer), ByVal B_Gruppe As Global.System.Nullable(Of Integer), ByVal B_Anrede As String, ByVal B_Name1 As String, ByVal B_Name2 As String, ByVal B_Name3 As String, ByVal B_Strasse As String, ByVal B_PLZ As String, ByVal B_Ort As String, ByVal L_KundenNummer As Global.System.Nullable(Of Integer), ByVal L_Anrede As String, ByVal L_Name1 As String, ByVal L_Name2 As String, ByVal L_Name3 As String, ByVal L_Strasse As String, ByVal L_PLZ As String, ByVal L_Ort As String, ByVal L_Land As String, ByVal Konto As String, ByVal GegenKonto As String, ByVal BestellStatus As Global.System.Nullable(Of Short), ByVal BestellInfo As String, ByVal NurEinHKZ As Global.System.Nullable(Of Short), ByVal L_Gruppe As Global.System.Nullable(Of Byte), ByVal Gewerk As String, ByVal GesamtRabatt As Boolean, ByVal Sachbearbeiter As String, ByVal Fax As String, ByVal KommissionsNr As String, ByVal Zusammengefasst As Boolean, ByVal Überwachungsdatum As Global.System.Nullable(Of Date), ByVal ÜberwachungsText As String, ByVal PosAusTabelle As String, ByVal BestellInfoLS As String, ByVal MWSTDruck As Global.System.Nullable(Of Short), ByVal Vor_VorDruckPositionieren As Boolean, ByVal Vor_Druckvorlage As Global.System.Nullable(Of Integer), ByVal Reklamation_GedrucktAm As Global.System.Nullable(Of Date), ByVal Preisanfrage_GedrucktAm As Global.System.Nullable(Of Date), ByVal Bestellung_GedrucktAm As Global.System.Nullable(Of Date), ByVal Preisanfrage_Gedruckt As Boolean, ByVal Reklamation_Gedruckt As Boolean, ByVal Bestellung_Gedruckt As Boolean, ByVal AbrufAuftrag As Boolean, ByVal Original_Nummer As String, ByVal Original_Bezeichnung As String, ByVal Original_HKZ As String, ByVal Original_Gruppe As Global.System.Nullable(Of Byte), ByVal Original_KundenNummer As Global.System.Nullable(Of Integer), ByVal Original_Anrede As String, ByVal Original_Name1 As String, ByVal Original_Name2 As String, ByVal Original_Name3 As String, ByVal Original_Strasse As String, ByVal Original_PLZ As String, ByVal Original_Ort As String, ByVal Original_VorNummer As String, ByVal Original_SchlussNummer As String, ByVal Original_ZahlNummer As String, ByVal Original_ErfassungsDatum As Global.System.Nullable(Of Date), ByVal Original_LieferDatum As Global.System.Nullable(Of Date), ByVal Original_BestellDatum As Global.System.Nullable(Of Date), ByVal Original_BS_Gedruckt As Boolean, ByVal Original_Ware_Eingegangen As Boolean, ByVal Original_Lieferung_Ueberfaellig As Boolean, ByVal Original_Rabatt As Global.System.Nullable(Of Double), ByVal Original_Skonto As Global.System.Nullable(Of Double), ByVal Original_Art As Global.System.Nullable(Of Integer), ByVal Original_SkontoZiel As Global.System.Nullable(Of Short), ByVal Original_ZahlungZiel As Global.System.Nullable(Of Short), ByVal Original_Abgeschlossen As Boolean, ByVal Original_Kopieren As Boolean, ByVal Original_Preisgruppe As String, ByVal Original_Land As String, ByVal Original_BestellBetrag As Global.System.Nullable(Of Double), ByVal Original_SuchName As String, ByVal Original_EuroBestellung As Global.System.Nullable(Of Boolean), ByVal Original_HausWährung As Global.System.Nullable(Of Short), ByVal Original_DruckWährung As Global.System.Nullable(Of Short), ByVal Original_B_KundenNummer As Global.System.Nullable(Of Integer), ByVal Original_B_Gruppe As Global.System.Nullable(Of Integer), ByVal Original_B_Anrede As String, ByVal Original_B_Name1 As String, ByVal Original_B_Name2 As String, ByVal Original_B_Name3 As String, ByVal Original_B_Strasse As String, ByVal Original_B_PLZ As String, ByVal Original_B_Ort As String, ByVal Original_L_KundenNummer As Global.System.Nullable(Of Integer), ByVal Original_L_Anrede As String, ByVal Original_L_Name1 As String, ByVal Original_L_Name2 As String, ByVal Original_L_Name3 As String, ByVal Original_L_Strasse As String, ByVal Original_L_PLZ As String, ByVal Original_L_Ort As String, ByVal Original_L_Land As String, ByVal Original_Konto As String, ByVal Original_GegenKonto As String, ByVal Original_BestellStatus As Global.System.Nullable(Of Short), ByVal Original_BestellInfo As String, ByVal Original_NurEinHKZ As Global.System.Nullable(Of Short), ByVal Original_L_Gruppe As Global.System.Nullable(Of Byte), ByVal Original_Gewerk As String, ByVal Original_GesamtRabatt As Boolean, ByVal Original_Sachbearbeiter As String, ByVal Original_Fax As String, ByVal Original_KommissionsNr As String, ByVal Original_Zusammengefasst As Boolean, ByVal Original_Überwachungsdatum As Global.System.Nullable(Of Date), ByVal Original_ÜberwachungsText As String, ByVal Original_ID As Integer, ByVal Original_PosAusTabelle As String, ByVal Original_BestellInfoLS As String, ByVal Original_MWSTDruck As Global.System.Nullable(Of Short), ByVal Original_Vor_VorDruckPositionieren As Boolean, ByVal Original_Vor_Druckvorlage As Global.System.Nullable(Of Integer), ByVal Original_Reklamation_GedrucktAm As Global.System.Nullable(Of Date), ByVal Original_Preisanfrage_GedrucktAm As Global.System.Nullable(Of Date), ByVal Original_Bestellung_GedrucktAm As Global.System.Nullable(Of Date), ByVal Original_Preisanfrage_Gedruckt As Boolean, ByVal Original_Reklamation_Gedruckt As Boolean, ByVal Original_Bestellung_Gedruckt As Boolean, ByVal Original_AbrufAuftrag As Boolean) As Integer
            If (Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(HKZ,String)
            End If
            If (Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Gruppe.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Anrede,String)
            End If
            If (Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Name2,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Name3,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Strasse,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Ort,String)
            End If
            If (VorNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(VorNummer,String)
            End If
            If (VorText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(VorText,String)
            End If
            If (SchlussNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(SchlussNummer,String)
            End If
            If (SchlussText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(SchlussText,String)
            End If
            If (ZahlNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(ZahlNummer,String)
            End If
            If (ZahlBedingung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ZahlBedingung,String)
            End If
            If (ErfassungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ErfassungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(LieferDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (BestellDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(BestellDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BS_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Ware_Eingegangen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Lieferung_Ueberfaellig,Boolean)
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Beschreibung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Beschreibung,String)
            End If
            If (Art.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Art.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (SkontoZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(SkontoZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (ZahlungZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(ZahlungZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Abgeschlossen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Kopieren,Boolean)
            If (Preisgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Preisgruppe,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Land,String)
            End If
            If (BestellBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(BestellBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (SuchName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(SuchName,String)
            End If
            If (EuroBestellung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(EuroBestellung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (HausWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(HausWährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (DruckWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(DruckWährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (B_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(B_Gruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(B_Ort,String)
            End If
            If (L_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(L_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (L_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(L_Anrede,String)
            End If
            If (L_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(L_Name1,String)
            End If
            If (L_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(L_Name2,String)
            End If
            If (L_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(L_Name3,String)
            End If
            If (L_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(L_Strasse,String)
            End If
            If (L_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(L_PLZ,String)
            End If
            If (L_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(L_Ort,String)
            End If
            If (L_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(L_Land,String)
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Konto,String)
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(GegenKonto,String)
            End If
            If (BestellStatus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(BestellStatus.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (BestellInfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(BestellInfo,String)
            End If
            If (NurEinHKZ.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(NurEinHKZ.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (L_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(L_Gruppe.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Gewerk,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(GesamtRabatt,Boolean)
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Sachbearbeiter,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Fax,String)
            End If
            If (KommissionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(KommissionsNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Zusammengefasst,Boolean)
            If (Überwachungsdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Überwachungsdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (ÜberwachungsText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(ÜberwachungsText,String)
            End If
            If (PosAusTabelle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(PosAusTabelle,String)
            End If
            If (BestellInfoLS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(BestellInfoLS,String)
            End If
            If (MWSTDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(MWSTDruck.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Vor_VorDruckPositionieren,Boolean)
            If (Vor_Druckvorlage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Vor_Druckvorlage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Reklamation_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Reklamation_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (Preisanfrage_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Preisanfrage_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Bestellung_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Bestellung_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Preisanfrage_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Reklamation_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Bestellung_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(AbrufAuftrag,Boolean)
            If (Original_Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Nummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Nummer,String)
            End If
            If (Original_Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_Bezeichnung,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_HKZ,String)
            End If
            If (Original_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Gruppe.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Anrede,String)
            End If
            If (Original_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Name1,String)
            End If
            If (Original_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Name2,String)
            End If
            If (Original_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Name3,String)
            End If
            If (Original_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_Strasse,String)
            End If
            If (Original_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_PLZ,String)
            End If
            If (Original_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Ort,String)
            End If
            If (Original_VorNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_VorNummer,String)
            End If
            If (Original_SchlussNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_SchlussNummer,String)
            End If
            If (Original_ZahlNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_ZahlNummer,String)
            End If
            If (Original_ErfassungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_ErfassungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_LieferDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_BestellDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_BestellDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_BS_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_Ware_Eingegangen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_Lieferung_Ueberfaellig,Boolean)
            If (Original_Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (Original_Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (Original_Art.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_Art.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (Original_SkontoZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_SkontoZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (Original_ZahlungZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_ZahlungZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_Abgeschlossen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_Kopieren,Boolean)
            If (Original_Preisgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_Preisgruppe,String)
            End If
            If (Original_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_Land,String)
            End If
            If (Original_BestellBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_BestellBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_SuchName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_SuchName,String)
            End If
            If (Original_EuroBestellung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_EuroBestellung.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (Original_HausWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_HausWährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            End If
            If (Original_DruckWährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_DruckWährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            End If
            If (Original_B_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            End If
            If (Original_B_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_B_Gruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            If (Original_B_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_B_Anrede,String)
            End If
            If (Original_B_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_B_Name1,String)
            End If
            If (Original_B_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_B_Name2,String)
            End If
            If (Original_B_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_B_Name3,String)
            End If
            If (Original_B_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_B_Strasse,String)
            End If
            If (Original_B_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_B_PLZ,String)
            End If
            If (Original_B_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_B_Ort,String)
            End If
            If (Original_L_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_L_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            End If
            If (Original_L_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_L_Anrede,String)
            End If
            If (Original_L_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_L_Name1,String)
            End If
            If (Original_L_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_L_Name2,String)
            End If
            If (Original_L_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_L_Name3,String)
            End If
            If (Original_L_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_L_Strasse,String)
            End If
            If (Original_L_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_L_PLZ,String)
            End If
            If (Original_L_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_L_Ort,String)
            End If
            If (Original_L_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_L_Land,String)
            End If
            If (Original_Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_Konto,String)
            End If
            If (Original_GegenKonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_GegenKonto,String)
            End If
            If (Original_BestellStatus.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_BestellStatus.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = Global.System.DBNull.Value
            End If
            If (Original_BestellInfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_BestellInfo,String)
            End If
            If (Original_NurEinHKZ.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Original_NurEinHKZ.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(192).Value = Global.System.DBNull.Value
            End If
            If (Original_L_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(Original_L_Gruppe.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(193).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(194).Value = Global.System.DBNull.Value
            End If
            If (Original_Gewerk Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(Original_Gewerk,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Original_GesamtRabatt,Boolean)
            If (Original_Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(199).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(Original_Sachbearbeiter,String)
            End If
            If (Original_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(Original_Fax,String)
            End If
            If (Original_KommissionsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(203).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(Original_KommissionsNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_Zusammengefasst,Boolean)
            If (Original_Überwachungsdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_Überwachungsdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(205).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(206).Value = Global.System.DBNull.Value
            End If
            If (Original_ÜberwachungsText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_ÜberwachungsText,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(209).Value = CType(Original_ID,Integer)
            If (Original_PosAusTabelle Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(211).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(Original_PosAusTabelle,String)
            End If
            If (Original_BestellInfoLS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(Original_BestellInfoLS,String)
            End If
            If (Original_MWSTDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(Original_MWSTDruck.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_Vor_VorDruckPositionieren,Boolean)
            If (Original_Vor_Druckvorlage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_Vor_Druckvorlage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = Global.System.DBNull.Value
            End If
            If (Original_Reklamation_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_Reklamation_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = Global.System.DBNull.Value
            End If
            If (Original_Preisanfrage_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_Preisanfrage_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = Global.System.DBNull.Value
            End If
            If (Original_Bestellung_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_Bestellung_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(225).Value = CType(Original_Preisanfrage_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(226).Value = CType(Original_Reklamation_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(227).Value = CType(Original_Bestellung_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(228).Value = CType(Original_AbrufAuftrag,Boolean)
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
