Namespace tblAdressenTableAdapters
    
    Partial Public Class AdressenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal Gruppe As Byte,  _
                    ByVal Nummer As Integer,  _
                    ByVal SuchName As String,  _
                    ByVal Anrede As String,  _
                    ByVal Anrede_Titel As String,  _
                    ByVal Name1 As String,  _
                    ByVal Name2 As String,  _
                    ByVal Strasse As String,  _
                    ByVal Land As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal Telefon As String,  _
                    ByVal Fax As String,  _
                    ByVal eMail As String,  _
                    ByVal Handy As String,  _
                    ByVal UserDefTelefonBezeichnung As String,  _
                    ByVal UserDefTelefon As String,  _
                    ByVal Briefanrede As String,  _
                    ByVal zuHänden As String,  _
                    ByVal Bemerkung As String,  _
                    ByVal Anlagedatum As Global.System.Nullable(Of Date),  _
                    ByVal Markiert As Boolean,  _
                    ByVal BankName As String,  _
                    ByVal BLZ As String,  _
                    ByVal BankKontoNummer As String,  _
                    ByVal KontoInhaber As String,  _
                    ByVal Bankeinzung As Boolean,  _
                    ByVal Bearbeiter As String,  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Zahlungsfrist As Global.System.Nullable(Of Short),  _
                    ByVal Skontofrist As Global.System.Nullable(Of Short),  _
                    ByVal Skonto As Global.System.Nullable(Of Double),  _
                    ByVal PreisGruppe As String,  _
                    ByVal FibuKontonummer As String,  _
                    ByVal VersandBedingung As Global.System.Nullable(Of Byte),  _
                    ByVal Rabatt_Limit As Global.System.Nullable(Of Decimal),  _
                    ByVal Kreditlimit As Global.System.Nullable(Of Decimal),  _
                    ByVal UmsatzSteuerID As String,  _
                    ByVal SozialversicherungsNr As String,  _
                    ByVal Geburtstag As Global.System.Nullable(Of Date),  _
                    ByVal Nachricht_Bestelleingang_eMail As Boolean,  _
                    ByVal Nachricht_Bestelleingang_SMS As Boolean,  _
                    ByVal Nachricht_Fehlermeldung_eMail As Boolean,  _
                    ByVal Nachricht_Fehlermeldung_SMS As Boolean,  _
                    ByVal Nachricht_Wareneingang_eMail As Boolean,  _
                    ByVal Nachricht_Wareneingang_SMS As Boolean,  _
                    ByVal VorTextNr As String,  _
                    ByVal SchlussTextNr As String,  _
                    ByVal ZahlBedingNr As String,  _
                    ByVal FirmenKunde As Boolean,  _
                    ByVal Rechnungskopien As Global.System.Nullable(Of Short),  _
                    ByVal AbobenachrichtigungspreisKz As Global.System.Nullable(Of Short),  _
                    ByVal Auto_RechnungsErstellung As Boolean,  _
                    ByVal VerkehrsNr As String,  _
                    ByVal VerlagsStammNr As String,  _
                    ByVal Verlagsauslieferung As String,  _
                    ByVal Unsere_Kundennummer As String,  _
                    ByVal Kontaktperson As String,  _
                    ByVal BAG As Global.System.Nullable(Of Short),  _
                    ByVal VersandArt As String,  _
                    ByVal Bestell_Verlagsauslieferung As Boolean,  _
                    ByVal Franko_ab As Global.System.Nullable(Of Decimal),  _
                    ByVal Könemann As Boolean,  _
                    ByVal Remissionstage As Global.System.Nullable(Of Short),  _
                    ByVal Kundendatenblatt_Gedruckt As Boolean,  _
                    ByVal Homepage As String,  _
                    ByVal Vormerken As Boolean,  _
                    ByVal VNAusAdresse As Boolean,  _
                    ByVal Bonität As Global.System.Nullable(Of Short),  _
                    ByVal Jahresguthaben As Global.System.Nullable(Of Double),  _
                    ByVal AktuellesGuthaben As Global.System.Nullable(Of Double),  _
                    ByVal Organschaft As Boolean,  _
                    ByVal Letzte_Änderung As Global.System.Nullable(Of Date),  _
                    ByVal VVAAuslieferung As Boolean,  _
                    ByVal BestGruppieren As Boolean,  _
                    ByVal MitgliedIn As Global.System.Nullable(Of Short),  _
                    ByVal Mitgliedsnummer As String,  _
                    ByVal Anrufen As Boolean,  _
                    ByVal AutoBestellung As Boolean,  _
                    ByVal AutoBestellung_Zeit As Global.System.Nullable(Of Date),  _
                    ByVal FormVorlage01 As Global.System.Nullable(Of Short),  _
                    ByVal FormVorlage02 As Global.System.Nullable(Of Short),  _
                    ByVal KundenKartenNr As String,  _
                    ByVal ProPositionNeueRg As Boolean,  _
                    ByVal LS_OhneBeschreibung As Boolean,  _
                    ByVal KeinAbholschein As Boolean,  _
                    ByVal IBAN As String,  _
                    ByVal BIC As String,  _
                    ByVal BücherGilde As Boolean,  _
                    ByVal MinBestellwert As Double,  _
                    ByVal MinBestellAnzahl As Double,  _
                    ByVal MinBestellwertAktion As Short,  _
                    ByVal MinBestellAnzahlAktion As Short,  _
                    ByVal Kunde_deaktiv As Boolean,  _
                    ByVal LS_MWSTSatz_Voll As Double,  _
                    ByVal LS_MWSTSatz_halb As Double,  _
                    ByVal MaxPosBestellMenge As Double,  _
                    ByVal MaxPosBestellMengeAktion As Short,  _
                    ByVal AutoBestellung_ZeitSA As Global.System.Nullable(Of Date),  _
                    ByVal AuslieferungID As Global.System.Nullable(Of Integer),  _
                    ByVal ModusMinBestWert As Global.System.Nullable(Of Byte),  _
                    ByVal Name3 As String,  _
                    ByVal Mahnen As Global.System.Nullable(Of Boolean),  _
                    ByVal Gegenkonto As String,  _
                    ByVal Website As String,  _
                    ByVal VerkehrsNrLieferant As String,  _
                    ByVal SEPAMandatsreferenz As String,  _
                    ByVal AT_SteuerregistrierNr As String,  _
                    ByVal AboOhneRabatt As Global.System.Nullable(Of Boolean),  _
                    ByVal MinBestellgewicht As Global.System.Nullable(Of Double),  _
                    ByVal MinBestellgewichtAktion As Global.System.Nullable(Of Integer),  _
                    ByVal RgVierNachkommaStellen As Global.System.Nullable(Of Boolean),  _
                    ByVal StaffelRabatt_Aktiv As Boolean,  _
                    ByVal Lief_Kalkulationsfaktor As Global.System.Nullable(Of Double),  _
                    ByVal AnzahlRückgaben As Global.System.Nullable(Of Integer),  _
                    ByVal SummeRückgaben As Global.System.Nullable(Of Double),  _
                    ByVal Bestellung_AN As Global.System.Nullable(Of Integer),  _
                    ByVal Remission_AN As Global.System.Nullable(Of Integer),  _
                    ByVal Reklamation_AN As Global.System.Nullable(Of Integer),  _
                    ByVal ZusammenSchlussID As Global.System.Nullable(Of Integer),  _
                    ByVal TypID As Global.System.Nullable(Of Integer),  _
                    ByVal BelegArt As Global.System.Nullable(Of Integer),  _
                    ByVal Abbestellung_AN As Global.System.Nullable(Of Integer),  _
                    ByVal DSGVO_Vom As Global.System.Nullable(Of Date),  _
                    ByVal LieferscheinKopien As Global.System.Nullable(Of Integer),  _
                    ByVal FakturaTyp As Global.System.Nullable(Of Integer),  _
                    ByVal BeiRechnungImmerPdfErstellen As Global.System.Nullable(Of Integer),  _
                    ByVal VKPreisgruppe As Global.System.Nullable(Of Integer),  _
                    ByVal VKPreisgruppenTyp As Global.System.Nullable(Of Integer),  _
                    ByVal GLN As String,  _
                    ByVal Original_Gruppe As Byte,  _
                    ByVal Original_Nummer As Integer,  _
                    ByVal Original_Zeitmarke As Byte()) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Nummer,Integer)
            If (SuchName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SuchName,String)
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Anrede,String)
            End If
            If (Anrede_Titel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Anrede_Titel,String)
            End If
            If (Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Name2,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Strasse,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Land,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Ort,String)
            End If
            If (Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Telefon,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Fax,String)
            End If
            If (eMail Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(eMail,String)
            End If
            If (Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Handy,String)
            End If
            If (UserDefTelefonBezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(UserDefTelefonBezeichnung,String)
            End If
            If (UserDefTelefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(UserDefTelefon,String)
            End If
            If (Briefanrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Briefanrede,String)
            End If
            If (zuHänden Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(zuHänden,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Bemerkung,String)
            End If
            If (Anlagedatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Anlagedatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Markiert,Boolean)
            If (BankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(BankName,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(BLZ,String)
            End If
            If (BankKontoNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(BankKontoNummer,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(KontoInhaber,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Bankeinzung,Boolean)
            If (Bearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Bearbeiter,String)
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Zahlungsfrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Skontofrist.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Skontofrist.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(PreisGruppe,String)
            End If
            If (FibuKontonummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(FibuKontonummer,String)
            End If
            If (VersandBedingung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(VersandBedingung.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Rabatt_Limit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Rabatt_Limit.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Kreditlimit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Kreditlimit.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (UmsatzSteuerID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(UmsatzSteuerID,String)
            End If
            If (SozialversicherungsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(SozialversicherungsNr,String)
            End If
            If (Geburtstag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Geburtstag.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Nachricht_Bestelleingang_eMail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Nachricht_Bestelleingang_SMS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Nachricht_Fehlermeldung_eMail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Nachricht_Fehlermeldung_SMS,Boolean)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Nachricht_Wareneingang_eMail,Boolean)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Nachricht_Wareneingang_SMS,Boolean)
            If (VorTextNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(VorTextNr,String)
            End If
            If (SchlussTextNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(SchlussTextNr,String)
            End If
            If (ZahlBedingNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(ZahlBedingNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(FirmenKunde,Boolean)
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (AbobenachrichtigungspreisKz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(AbobenachrichtigungspreisKz.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Auto_RechnungsErstellung,Boolean)
            If (VerkehrsNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(VerkehrsNr,String)
            End If
            If (VerlagsStammNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(VerlagsStammNr,String)
            End If
            If (Verlagsauslieferung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Verlagsauslieferung,String)
            End If
            If (Unsere_Kundennummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Unsere_Kundennummer,String)
            End If
            If (Kontaktperson Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Kontaktperson,String)
            End If
            If (BAG.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(BAG.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (VersandArt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(VersandArt,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Bestell_Verlagsauslieferung,Boolean)
            If (Franko_ab.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Franko_ab.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Könemann,Boolean)
            If (Remissionstage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Remissionstage.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Kundendatenblatt_Gedruckt,Boolean)
            If (Homepage Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Homepage,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Vormerken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(VNAusAdresse,Boolean)
            If (Bonität.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Bonität.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Jahresguthaben.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Jahresguthaben.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (AktuellesGuthaben.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(AktuellesGuthaben.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Organschaft,Boolean)
            If (Letzte_Änderung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Letzte_Änderung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(VVAAuslieferung,Boolean)
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(BestGruppieren,Boolean)
            If (MitgliedIn.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(MitgliedIn.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Mitgliedsnummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Mitgliedsnummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Anrufen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(AutoBestellung,Boolean)
            If (AutoBestellung_Zeit.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(AutoBestellung_Zeit.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (FormVorlage01.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(FormVorlage01.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (FormVorlage02.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(FormVorlage02.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (KundenKartenNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(KundenKartenNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(ProPositionNeueRg,Boolean)
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(LS_OhneBeschreibung,Boolean)
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(KeinAbholschein,Boolean)
            If (IBAN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(IBAN,String)
            End If
            If (BIC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(BIC,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(BücherGilde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(MinBestellwert,Double)
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(MinBestellAnzahl,Double)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(MinBestellwertAktion,Short)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(MinBestellAnzahlAktion,Short)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Kunde_deaktiv,Boolean)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(LS_MWSTSatz_Voll,Double)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(LS_MWSTSatz_halb,Double)
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(MaxPosBestellMenge,Double)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(MaxPosBestellMengeAktion,Short)
            If (AutoBestellung_ZeitSA.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(AutoBestellung_ZeitSA.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (AuslieferungID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(AuslieferungID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            If (ModusMinBestWert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(ModusMinBestWert.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Name3,String)
            End If
            If (Mahnen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Mahnen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Gegenkonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Gegenkonto,String)
            End If
            If (Website Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Website,String)
            End If
            If (VerkehrsNrLieferant Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(VerkehrsNrLieferant,String)
            End If
            If (SEPAMandatsreferenz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(SEPAMandatsreferenz,String)
            End If
            If (AT_SteuerregistrierNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(AT_SteuerregistrierNr,String)
            End If
            If (AboOhneRabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(AboOhneRabatt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (MinBestellgewicht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(MinBestellgewicht.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (MinBestellgewichtAktion.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(MinBestellgewichtAktion.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (RgVierNachkommaStellen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(RgVierNachkommaStellen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(112).Value = CType(StaffelRabatt_Aktiv,Boolean)
            If (Lief_Kalkulationsfaktor.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Lief_Kalkulationsfaktor.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (AnzahlRückgaben.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(AnzahlRückgaben.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            End If
            If (SummeRückgaben.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(SummeRückgaben.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Bestellung_AN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Bestellung_AN.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            End If
            If (Remission_AN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Remission_AN.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Reklamation_AN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Reklamation_AN.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (ZusammenSchlussID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(ZusammenSchlussID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (TypID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(TypID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (BelegArt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(BelegArt.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Abbestellung_AN.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Abbestellung_AN.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (DSGVO_Vom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(DSGVO_Vom.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (LieferscheinKopien.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(LieferscheinKopien.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (FakturaTyp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(FakturaTyp.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (BeiRechnungImmerPdfErstellen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(BeiRechnungImmerPdfErstellen.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (VKPreisgruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(VKPreisgruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (VKPreisgruppenTyp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(VKPreisgruppenTyp.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (GLN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(GLN,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_Gruppe,Byte)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_Nummer,Integer)
            If (Original_Zeitmarke Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_Zeitmarke,Byte())
            End If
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
