' Inserts one address row by copying 130 caller-supplied values, in order, into the adapter's
' prepared insert command, then running that command once. Every argument goes into the parameter
' whose index equals the argument's zero-based position in the signature, from Gruppe at index 0
' to GLN at index 129. Reference-type and Nullable arguments become DBNull.Value when they carry
' no value, while plain value-type arguments are always sent as real values. The insert command
' and its connection are shared state held by the adapter. The method opens that connection only
' when it is not already open, and closes it afterwards only if it had been closed beforehand.
Namespace tblAdressenTableAdapters
    
    Partial Public Class AdressenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Needs Me.Adapter.InsertCommand to exist, to have a Connection and to hold at least 130
        ''' parameters in exactly the order of this signature, because every value is placed by
        ''' index and never by name. If a column is added, removed or moved in the command, every
        ''' index below must shift with it. The DataObjectMethod attribute marks this as the default
        ''' Insert method for data-binding designers, and DebuggerNonUserCode makes the debugger
        ''' step over the body. The result is the affected-row count from ExecuteNonQuery. Being
        ''' Overridable, a subclass may replace the whole mapping.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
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
                    ByVal GLN As String) As Integer
            ' Gruppe and Nummer are plain Byte and Integer, so they cannot express "no value".
            ' Index 0 and index 1 always receive a real number, and a caller passing 0 stores 0,
            ' never NULL. The CType to the same type only boxes the value into the parameter's
            ' Object-typed Value.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Gruppe,Byte)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Nummer,Integer)
            ' Every String argument follows this rule: Nothing is sent as DBNull.Value, and any
            ' other string is sent unchanged with no trimming or length check. For example,
            ' SuchName = Nothing gives parameter 2 the value DBNull.Value, and SuchName = "ABC"
            ' gives it "ABC".
            If (SuchName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(SuchName,String)
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Anrede,String)
            End If
            If (Anrede_Titel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Anrede_Titel,String)
            End If
            ' Name1 and Name2 sit at indexes 5 and 6. Name3 is far down the list at index 101, so
            ' the three name parts do not have neighbouring parameter positions.
            If (Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Name2,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Strasse,String)
            End If
            If (Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Land,String)
            End If
            ' The index always equals the argument's position counted from zero. PLZ is the tenth
            ' argument, so it goes to index 9, and Ort, the eleventh, goes to index 10.
            If (PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Ort,String)
            End If
            If (Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Telefon,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Fax,String)
            End If
            ' The contact strings eMail, Handy, UserDefTelefonBezeichnung and UserDefTelefon take
            ' indexes 13 to 16. Like every string here, each one is tested for Nothing on its own,
            ' so one missing value does not affect the others.
            If (eMail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(eMail,String)
            End If
            If (Handy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Handy,String)
            End If
            If (UserDefTelefonBezeichnung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(UserDefTelefonBezeichnung,String)
            End If
            If (UserDefTelefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(UserDefTelefon,String)
            End If
            If (Briefanrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Briefanrede,String)
            End If
            ' The umlaut in zuHänden is legal in a Visual Basic identifier. Only the position
            ' matters for the command, and this value goes to index 18.
            If (zuHänden Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(zuHänden,String)
            End If
            If (Bemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Bemerkung,String)
            End If
            ' For Nullable arguments, the test is reversed compared with strings: HasValue is
            ' checked first, and the value branch comes before the DBNull branch. Anlagedatum =
            ' Nothing leaves HasValue False, so parameter 20 receives DBNull.Value. Any supplied
            ' date is written as it is.
            If (Anlagedatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Anlagedatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            ' Markiert is a plain Boolean, so this overload can only store True or False in index
            ' 21. A caller cannot leave that column NULL through this method.
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(Markiert,Boolean)
            ' The bank strings BankName, BLZ, BankKontoNummer and KontoInhaber fill indexes 22 to
            ' 25. Each one is handled independently, so a row can be stored with, say, a BLZ but
            ' no account holder.
            If (BankName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(BankName,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(BLZ,String)
            End If
            If (BankKontoNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(BankKontoNummer,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(KontoInhaber,String)
            End If
            ' The Boolean Bankeinzung sits between two string groups. That explains why
            ' KontoInhaber is at 25 and Bearbeiter is at 27. Inserting a new argument here would
            ' shift every later index.
            Me.Adapter.InsertCommand.Parameters(26).Value = CType(Bankeinzung,Boolean)
            If (Bearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Bearbeiter,String)
            End If
            ' Rabatt is a nullable Double. A supplied 0.0 is a real value and is written as 0.0,
            ' and only Nothing becomes DBNull. For example, Rabatt = 5.5 gives parameter 28 the
            ' boxed Double 5.5.
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            ' Zahlungsfrist and Skontofrist are Short, so the caller must already have narrowed
            ' them into the range -32768 to 32767. No conversion or range check happens here
            ' beyond the declared type.
            If (Zahlungsfrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Zahlungsfrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Skontofrist.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Skontofrist.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(PreisGruppe,String)
            End If
            If (FibuKontonummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(FibuKontonummer,String)
            End If
            ' VersandBedingung is a nullable Byte, so only 0 to 255 can arrive at index 34.
            ' Nothing becomes DBNull.
            If (VersandBedingung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(VersandBedingung.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            ' Rabatt_Limit and Kreditlimit are kept as Decimal, which carries exact decimal
            ' digits. Rabatt and Skonto above are Double. The boxed type passed on matches the
            ' declared argument type in each case.
            If (Rabatt_Limit.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Rabatt_Limit.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Kreditlimit.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Kreditlimit.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (UmsatzSteuerID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(UmsatzSteuerID,String)
            End If
            If (SozialversicherungsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(SozialversicherungsNr,String)
            End If
            ' Geburtstag follows the same nullable pattern as Anlagedatum. It is a separate value
            ' with no link to Anlagedatum or Letzte_Änderung, and no order between the dates is
            ' checked.
            If (Geburtstag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Geburtstag.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            ' The six notification flags at indexes 40 to 45 are plain Booleans. Each one is
            ' always written as True or False, one per channel, with no dependency between them.
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(Nachricht_Bestelleingang_eMail,Boolean)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(Nachricht_Bestelleingang_SMS,Boolean)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(Nachricht_Fehlermeldung_eMail,Boolean)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(Nachricht_Fehlermeldung_SMS,Boolean)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(Nachricht_Wareneingang_eMail,Boolean)
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(Nachricht_Wareneingang_SMS,Boolean)
            If (VorTextNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(VorTextNr,String)
            End If
            If (SchlussTextNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(SchlussTextNr,String)
            End If
            If (ZahlBedingNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(ZahlBedingNr,String)
            End If
            ' FirmenKunde at index 49 is a required Boolean. It is placed between the nullable
            ' text and number groups, so the indexes around it continue without a gap.
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(FirmenKunde,Boolean)
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (AbobenachrichtigungspreisKz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(AbobenachrichtigungspreisKz.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            ' Auto_RechnungsErstellung at index 52 is always written. Rechnungskopien just above
            ' is nullable, so a row can have automatic invoicing switched on while its copy count
            ' is NULL.
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(Auto_RechnungsErstellung,Boolean)
            If (VerkehrsNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(VerkehrsNr,String)
            End If
            If (VerlagsStammNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(VerlagsStammNr,String)
            End If
            If (Verlagsauslieferung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(Verlagsauslieferung,String)
            End If
            If (Unsere_Kundennummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(Unsere_Kundennummer,String)
            End If
            If (Kontaktperson Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Kontaktperson,String)
            End If
            ' BAG is a nullable Short written to index 58. The string VersandArt at 59 and the
            ' Boolean Bestell_Verlagsauslieferung at 60 follow it directly.
            If (BAG.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(BAG.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (VersandArt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(VersandArt,String)
            End If
            Me.Adapter.InsertCommand.Parameters(60).Value = CType(Bestell_Verlagsauslieferung,Boolean)
            If (Franko_ab.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(Franko_ab.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            ' Könemann at index 62 is a required Boolean. Remissionstage at 63 is a nullable
            ' Short, and Kundendatenblatt_Gedruckt at 64 is required again. Required and optional
            ' arguments alternate freely, and only the position decides the index.
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(Könemann,Boolean)
            If (Remissionstage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(Remissionstage.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(Kundendatenblatt_Gedruckt,Boolean)
            If (Homepage Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Homepage,String)
            End If
            ' Vormerken and VNAusAdresse take indexes 66 and 67. Both are plain Booleans, so both
            ' are always stored as True or False.
            Me.Adapter.InsertCommand.Parameters(66).Value = CType(Vormerken,Boolean)
            Me.Adapter.InsertCommand.Parameters(67).Value = CType(VNAusAdresse,Boolean)
            ' Bonität, Jahresguthaben and AktuellesGuthaben are each optional. The method does not
            ' compare the two credit amounts, so any pair of values, or NULLs, is passed through
            ' as given.
            If (Bonität.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(Bonität.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Jahresguthaben.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(Jahresguthaben.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (AktuellesGuthaben.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(AktuellesGuthaben.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(Organschaft,Boolean)
            ' Letzte_Änderung is taken from the caller exactly as given. This method does not fill
            ' in the current time, so passing Nothing stores NULL in index 72.
            If (Letzte_Änderung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(Letzte_Änderung.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(73).Value = CType(VVAAuslieferung,Boolean)
            Me.Adapter.InsertCommand.Parameters(74).Value = CType(BestGruppieren,Boolean)
            If (MitgliedIn.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(MitgliedIn.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Mitgliedsnummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(Mitgliedsnummer,String)
            End If
            ' AutoBestellung is written independently of AutoBestellung_Zeit at index 79. The time
            ' is stored even when the flag is False, and the flag is stored even when the time is
            ' Nothing.
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(Anrufen,Boolean)
            Me.Adapter.InsertCommand.Parameters(78).Value = CType(AutoBestellung,Boolean)
            If (AutoBestellung_Zeit.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(AutoBestellung_Zeit.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            ' FormVorlage01 and FormVorlage02 are separate nullable Shorts at indexes 80 and 81.
            ' One can be NULL while the other holds a value.
            If (FormVorlage01.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(FormVorlage01.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (FormVorlage02.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(FormVorlage02.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (KundenKartenNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(KundenKartenNr,String)
            End If
            ' ProPositionNeueRg, LS_OhneBeschreibung and KeinAbholschein at indexes 83 to 85 are
            ' required Booleans, each written on its own.
            Me.Adapter.InsertCommand.Parameters(83).Value = CType(ProPositionNeueRg,Boolean)
            Me.Adapter.InsertCommand.Parameters(84).Value = CType(LS_OhneBeschreibung,Boolean)
            Me.Adapter.InsertCommand.Parameters(85).Value = CType(KeinAbholschein,Boolean)
            ' IBAN and BIC are passed as raw strings. No format or length check happens here, and
            ' Nothing becomes DBNull just like any other string.
            If (IBAN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(IBAN,String)
            End If
            If (BIC Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(BIC,String)
            End If
            ' From BücherGilde at index 88 through MaxPosBestellMengeAktion at index 97, every
            ' argument is a non-nullable Boolean, Double or Short. The whole run of ten parameters
            ' always receives real values, so a caller who supplies 0 for MinBestellwert stores 0,
            ' not NULL.
            Me.Adapter.InsertCommand.Parameters(88).Value = CType(BücherGilde,Boolean)
            Me.Adapter.InsertCommand.Parameters(89).Value = CType(MinBestellwert,Double)
            Me.Adapter.InsertCommand.Parameters(90).Value = CType(MinBestellAnzahl,Double)
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(MinBestellwertAktion,Short)
            Me.Adapter.InsertCommand.Parameters(92).Value = CType(MinBestellAnzahlAktion,Short)
            Me.Adapter.InsertCommand.Parameters(93).Value = CType(Kunde_deaktiv,Boolean)
            Me.Adapter.InsertCommand.Parameters(94).Value = CType(LS_MWSTSatz_Voll,Double)
            Me.Adapter.InsertCommand.Parameters(95).Value = CType(LS_MWSTSatz_halb,Double)
            Me.Adapter.InsertCommand.Parameters(96).Value = CType(MaxPosBestellMenge,Double)
            ' MaxPosBestellMengeAktion is a Short, while the related MaxPosBestellMenge just
            ' before it is a Double. Each one is boxed as its own declared type.
            Me.Adapter.InsertCommand.Parameters(97).Value = CType(MaxPosBestellMengeAktion,Short)
            ' AutoBestellung_ZeitSA is the second, independent order time at index 98. Like
            ' AutoBestellung_Zeit, it is optional and is not linked to the AutoBestellung flag.
            If (AutoBestellung_ZeitSA.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(AutoBestellung_ZeitSA.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (AuslieferungID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(99).Value = CType(AuslieferungID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            ' ModusMinBestWert is a nullable Byte at index 100, so it allows 0 to 255 or NULL.
            ' This differs from the required Short and Double minimum-order arguments earlier in
            ' the list.
            If (ModusMinBestWert.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(100).Value = CType(ModusMinBestWert.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(101).Value = CType(Name3,String)
            End If
            ' Mahnen is a nullable Boolean, so it has three outcomes: True, False or DBNull.
            ' Markiert and the other plain Booleans can only produce True or False.
            If (Mahnen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(102).Value = CType(Mahnen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Gegenkonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(103).Value = CType(Gegenkonto,String)
            End If
            If (Website Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(104).Value = CType(Website,String)
            End If
            If (VerkehrsNrLieferant Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(105).Value = CType(VerkehrsNrLieferant,String)
            End If
            If (SEPAMandatsreferenz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(106).Value = CType(SEPAMandatsreferenz,String)
            End If
            If (AT_SteuerregistrierNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(107).Value = CType(AT_SteuerregistrierNr,String)
            End If
            ' AboOhneRabatt and RgVierNachkommaStellen at indexes 108 and 111 use the same
            ' three-state nullable Boolean pattern as Mahnen.
            If (AboOhneRabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(108).Value = CType(AboOhneRabatt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (MinBestellgewicht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(109).Value = CType(MinBestellgewicht.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            ' MinBestellgewichtAktion is a nullable Integer, whereas MinBestellwertAktion and
            ' MinBestellAnzahlAktion are required Shorts. Each is boxed with its own type, so the
            ' parameters receive different .NET types.
            If (MinBestellgewichtAktion.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(110).Value = CType(MinBestellgewichtAktion.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (RgVierNachkommaStellen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(111).Value = CType(RgVierNachkommaStellen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            ' StaffelRabatt_Aktiv at index 112 is the last required Boolean in the list. Every
            ' argument after it is either nullable or a string.
            Me.Adapter.InsertCommand.Parameters(112).Value = CType(StaffelRabatt_Aktiv,Boolean)
            If (Lief_Kalkulationsfaktor.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(113).Value = CType(Lief_Kalkulationsfaktor.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            ' AnzahlRückgaben is an Integer and SummeRückgaben is a Double. They are stored side
            ' by side at indexes 114 and 115, with no consistency check between the count and the
            ' sum.
            If (AnzahlRückgaben.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(114).Value = CType(AnzahlRückgaben.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(114).Value = Global.System.DBNull.Value
            End If
            If (SummeRückgaben.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(115).Value = CType(SummeRückgaben.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            ' Bestellung_AN, Remission_AN, Reklamation_AN and later Abbestellung_AN are nullable
            ' Integers. They use the same HasValue pattern and land at indexes 116, 117, 118 and
            ' 122.
            If (Bestellung_AN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(116).Value = CType(Bestellung_AN.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(116).Value = Global.System.DBNull.Value
            End If
            If (Remission_AN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(117).Value = CType(Remission_AN.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Reklamation_AN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(118).Value = CType(Reklamation_AN.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (ZusammenSchlussID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(119).Value = CType(ZusammenSchlussID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (TypID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(120).Value = CType(TypID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (BelegArt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(121).Value = CType(BelegArt.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Abbestellung_AN.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(122).Value = CType(Abbestellung_AN.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            ' DSGVO_Vom at index 123 is an optional date. Nothing stores NULL, and any supplied
            ' date is stored without change.
            If (DSGVO_Vom.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(123).Value = CType(DSGVO_Vom.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (LieferscheinKopien.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(124).Value = CType(LieferscheinKopien.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (FakturaTyp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(125).Value = CType(FakturaTyp.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            ' BeiRechnungImmerPdfErstellen is an Integer, not a Boolean. Whatever number the
            ' caller passes, for example 2, is written unchanged to index 126, because no range
            ' check happens here.
            If (BeiRechnungImmerPdfErstellen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(126).Value = CType(BeiRechnungImmerPdfErstellen.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (VKPreisgruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(127).Value = CType(VKPreisgruppe.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (VKPreisgruppenTyp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(128).Value = CType(VKPreisgruppenTyp.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            ' GLN is the 130th argument and fills the last index, 129. Every index from 0 to 129
            ' is assigned in every call on one branch or the other, so no value from a previous
            ' call can remain on the command. Because the command object is shared, calls on one
            ' instance must not overlap, or they would overwrite each other's values.
            If (GLN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(129).Value = CType(GLN,String)
            End If
            ' The state is recorded before anything changes, so the Finally block can put the
            ' connection back the way the caller had it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' ConnectionState is a flags enumeration, so the check masks out the Open bit instead
            ' of comparing for equality. A state of Closed (no Open bit) leads to Open being
            ' called. A state with the Open bit set, such as Open or Open combined with other
            ' flags, skips the call.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' If Open throws, the exception leaves the method before the Try block starts. In
                ' that case the Finally block does not run, and no close is attempted.
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery runs the insert and returns the number of rows the command
                ' reports as affected. If it throws, the exception propagates to the caller after
                ' the Finally block has run.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                ' Returning inside Try still runs the Finally block before the count reaches the
                ' caller, so the connection is restored on both success and failure.
                Return returnValue
            Finally
                ' Only a connection that was exactly Closed beforehand is closed again. For
                ' example, if the state was Open before the call, the method neither opens nor
                ' closes the connection, which leaves a caller's open connection and any work in
                ' progress on it untouched. If the state was Closed, the method opens the
                ' connection and then closes it here. A previous state that was neither Open nor
                ' Closed still leads to Open being called, but the connection is not closed
                ' afterwards.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
End Namespace
