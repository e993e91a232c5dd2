Namespace BestellKopfTableAdapters
    
    Partial Public Class BestellKopfTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Nummer As String, ByVal Bezeichnung As String, ByVal HKZ As String, ByVal Gruppe As Global.System.Nullable(Of Byte), ByVal KundenNummer As Global.System.Nullable(Of Integer), ByVal Anrede As String, ByVal Name1 As String, ByVal Name2 As String, ByVal Name3 As String, ByVal Strasse As String, ByVal PLZ As String, ByVal Ort As String, ByVal VorNummer As String, ByVal VorText As String, ByVal SchlussNummer As String, ByVal SchlussText As String, ByVal ZahlNummer As String, ByVal ZahlBedingung As String, ByVal ErfassungsDatum As Global.System.Nullable(Of Date), ByVal LieferDatum As Global.System.Nullable(Of Date), ByVal BestellDatum As Global.System.Nullable(Of Date), ByVal BS_Gedruckt As Boolean, ByVal Ware_Eingegangen As Boolean, ByVal Lieferung_Ueberfaellig As Boolean, ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Skonto As Global.System.Nullable(Of Double), ByVal Beschreibung As String, ByVal Art As Global.System.Nullable(Of Integer), ByVal SkontoZiel As Global.System.Nullable(Of Short), ByVal ZahlungZiel As Global.System.Nullable(Of Short), ByVal Abgeschlossen As Boolean, ByVal Kopieren As Boolean, ByVal Preisgruppe As String, ByVal Land As String, ByVal BestellBetrag As Global.System.Nullable(Of Double), ByVal SuchName As String, ByVal EuroBestellung As Global.System.Nullable(Of Boolean), ByVal HausWährung As Global.System.Nullable(Of Short), ByVal DruckWährung As Global.System.Nullable(Of Short), ByVal B_KundenNummer As Global.System.Nullable(Of Integer), ByVal B_Gruppe As Global.System.Nullable(Of Integer), ByVal B_Anrede As String, ByVal B_Name1 As String, ByVal B_Name2 As String, ByVal B_Name3 As String, ByVal B_Strasse As String, ByVal B_PLZ As String, ByVal B_Ort As String, ByVal L_KundenNummer As Global.System.Nullable(Of Integer), ByVal L_Anrede As String, ByVal L_Name1 As String, ByVal L_Name2 As String, ByVal L_Name3 As String, ByVal L_Strasse As String, ByVal L_PLZ As String, ByVal L_Ort As String, ByVal L_Land As String, ByVal Konto As String, ByVal GegenKonto As String, ByVal BestellStatus As Global.System.Nullable(Of Short), ByVal BestellInfo As String, ByVal NurEinHKZ As Global.System.Nullable(Of Short), ByVal L_Gruppe As Global.System.Nullable(Of Byte), ByVal Gewerk As String, ByVal GesamtRabatt As Boolean, ByVal Sachbearbeiter As String, ByVal Fax As String, ByVal KommissionsNr As String, ByVal Zusammengefasst As Boolean, ByVal Überwachungsdatum As Global.System.Nullable(Of Date), ByVal ÜberwachungsText As String, ByVal PosAusTabelle As String, ByVal BestellInfoLS As String, ByVal MWSTDruck As Global.System.Nullable(Of Short), ByVal Vor_VorDruckPositionieren As Boolean, ByVal Vor_Druckvorlage As Global.System.Nullable(Of Integer), ByVal Reklamation_GedrucktAm As Global.System.Nullable(Of Date), ByVal Preisanfrage_GedrucktAm As Global.System.Nullable(Of Date), ByVal Bestellung_GedrucktAm As Global.System.Nullable(Of Date), ByVal Preisanfrage_Gedruckt As Boolean, ByVal Reklamation_Gedruckt As Boolean, ByVal Bestellung_Gedruckt As Boolean, ByVal AbrufAuftrag As Boolean) As Integer
            If (Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(HKZ,String)
            End If
            If (Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Gruppe.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Anrede,String)
            End If
            If (Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Name2,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Name3,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Strasse,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Ort,String)
            End If
            If (VorNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(VorNummer,String)
            End If
            If (VorText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(VorText,String)
            End If
            If (SchlussNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(SchlussNummer,String)
            End If
            If (SchlussText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(SchlussText,String)
            End If
            If (ZahlNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(ZahlNummer,String)
            End If
            If (ZahlBedingung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(ZahlBedingung,String)
            End If
            If (ErfassungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ErfassungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(LieferDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (BestellDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(BestellDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(BS_Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(Ware_Eingegangen,Boolean)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(Lieferung_Ueberfaellig,Boolean)
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Beschreibung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Beschreibung,String)
            End If
            If (Art.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Art.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (SkontoZiel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(SkontoZiel.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (ZahlungZiel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(ZahlungZiel.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(Abgeschlossen,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(Kopieren,Boolean)
            If (Preisgruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Preisgruppe,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Land,String)
            End If
            If (BestellBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(BestellBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (SuchName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(SuchName,String)
            End If
            If (EuroBestellung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(EuroBestellung.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (HausWährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(HausWährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (DruckWährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(DruckWährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (B_Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(B_Gruppe.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(B_Ort,String)
            End If
            If (L_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(L_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (L_Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(L_Anrede,String)
            End If
            If (L_Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(L_Name1,String)
            End If
            If (L_Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(L_Name2,String)
            End If
            If (L_Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(L_Name3,String)
            End If
            If (L_Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(L_Strasse,String)
            End If
            If (L_PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(L_PLZ,String)
            End If
            If (L_Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(L_Ort,String)
            End If
            If (L_Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(L_Land,String)
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Konto,String)
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(GegenKonto,String)
            End If
            If (BestellStatus.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(BestellStatus.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (BestellInfo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(BestellInfo,String)
            End If
            If (NurEinHKZ.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(NurEinHKZ.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (L_Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(L_Gruppe.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(Gewerk,String)
            End If
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(GesamtRabatt,Boolean)
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Sachbearbeiter,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(Fax,String)
            End If
            If (KommissionsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(KommissionsNr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(68).Value = CType(Zusammengefasst,Boolean)
            If (Überwachungsdatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(Überwachungsdatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (ÜberwachungsText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(ÜberwachungsText,String)
            End If
            If (PosAusTabelle Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(PosAusTabelle,String)
            End If
            If (BestellInfoLS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(BestellInfoLS,String)
            End If
            If (MWSTDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(MWSTDruck.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(74).Value = CType(Vor_VorDruckPositionieren,Boolean)
            If (Vor_Druckvorlage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(Vor_Druckvorlage.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Reklamation_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(Reklamation_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (Preisanfrage_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(Preisanfrage_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Bestellung_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(Bestellung_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(79).Value = CType(Preisanfrage_Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(80).Value = CType(Reklamation_Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(81).Value = CType(Bestellung_Gedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(82).Value = CType(AbrufAuftrag,Boolean)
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
