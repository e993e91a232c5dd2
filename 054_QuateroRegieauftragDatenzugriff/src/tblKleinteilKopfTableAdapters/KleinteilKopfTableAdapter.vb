' Inserts one new row by filling the adapter's insert command from a long list of column values
' and running it once. The single method copies its 202 arguments, in declaration order, into the
' command's parameters at positions 0 through 201. Along the way it turns Nothing strings and
' empty Nullable values into DBNull.Value, and it rejects a Nothing Nummer before anything is
' written. It then opens the command's connection if it is not open, executes the command, and
' closes the connection again only if it was closed beforehand. This lets a caller run several
' inserts on one connection it opened itself.
Namespace tblKleinteilKopfTableAdapters
    
    Partial Public Class KleinteilKopfTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Returns whatever ExecuteNonQuery reports as the affected-row count, or throws
        ''' ArgumentNullException when Nummer is Nothing. The attributes make debuggers using Just
        ''' My Code step over the body, attach a help keyword, and mark this as the default Insert
        ''' method for data-source designers that read DataObjectMethodAttribute. Because it is
        ''' Overridable, a derived adapter can replace the whole write path. No DataTable or DataRow
        ''' is involved: the arguments go straight into the command's parameter values, which keep
        ''' those values after the call returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal Nummer As String,  _
                    ByVal Bezeichnung As String,  _
                    ByVal RechnungNummer As String,  _
                    ByVal LieferscheinNummer As String,  _
                    ByVal AngebotsNummer As String,  _
                    ByVal Gruppe As Global.System.Nullable(Of Byte),  _
                    ByVal KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal Anrede As String,  _
                    ByVal Name1 As String,  _
                    ByVal Name2 As String,  _
                    ByVal Name3 As String,  _
                    ByVal Strasse As String,  _
                    ByVal PLZ As String,  _
                    ByVal Ort As String,  _
                    ByVal VorNummer As String,  _
                    ByVal VorText As String,  _
                    ByVal SchlussNummer As String,  _
                    ByVal SchlussText As String,  _
                    ByVal ZahlNummer As String,  _
                    ByVal ZahlBedingung As String,  _
                    ByVal ErfassungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal RechnungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal BuchungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal SachbearbeiterNummer As String,  _
                    ByVal LS_Gedruckt As Global.System.Nullable(Of Boolean),  _
                    ByVal AG_Gedruckt As Global.System.Nullable(Of Boolean),  _
                    ByVal RG_Gedruckt As Global.System.Nullable(Of Boolean),  _
                    ByVal Gebucht As Global.System.Nullable(Of Boolean),  _
                    ByVal Konto As String,  _
                    ByVal GegenKonto As String,  _
                    ByVal Rabatt As Global.System.Nullable(Of Double),  _
                    ByVal Skonto As Global.System.Nullable(Of Double),  _
                    ByVal Beschreibung As String,  _
                    ByVal KalkulationsArt As String,  _
                    ByVal KalkulationNettoPreis As String,  _
                    ByVal KalkulationsMulti As Global.System.Nullable(Of Double),  _
                    ByVal Art As Global.System.Nullable(Of Integer),  _
                    ByVal SkontoZiel As Global.System.Nullable(Of Short),  _
                    ByVal ZahlungZiel As Global.System.Nullable(Of Short),  _
                    ByVal VorgangsNummer As String,  _
                    ByVal Abgeschlossen As Global.System.Nullable(Of Boolean),  _
                    ByVal Kopieren As Global.System.Nullable(Of Boolean),  _
                    ByVal Bezahlt As Global.System.Nullable(Of Boolean),  _
                    ByVal GutschriftsNummer As String,  _
                    ByVal B_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal B_Gruppe As Global.System.Nullable(Of Integer),  _
                    ByVal B_Anrede As String,  _
                    ByVal B_Name1 As String,  _
                    ByVal B_Name2 As String,  _
                    ByVal B_Name3 As String,  _
                    ByVal B_Strasse As String,  _
                    ByVal B_PLZ As String,  _
                    ByVal B_Ort As String,  _
                    ByVal MWST As Global.System.Nullable(Of Double),  _
                    ByVal Sachbearbeiter As String,  _
                    ByVal ArbeitsAuftragsNummer As String,  _
                    ByVal ArbeitsauftragBemerkung As String,  _
                    ByVal Monteur As String,  _
                    ByVal AusstattungsNummer As Global.System.Nullable(Of Integer),  _
                    ByVal WartungsAuftragsNummer As String,  _
                    ByVal Hauswährung As Global.System.Nullable(Of Short),  _
                    ByVal Druckwährung As Global.System.Nullable(Of Short),  _
                    ByVal Suchname As String,  _
                    ByVal PreisGruppe As String,  _
                    ByVal MwstDruck As Global.System.Nullable(Of Short),  _
                    ByVal Gewerk As String,  _
                    ByVal Telefon As String,  _
                    ByVal B_Telefon As String,  _
                    ByVal SonderBemerkung As String,  _
                    ByVal VorherAnrufen As Global.System.Nullable(Of Boolean),  _
                    ByVal Erteilt_Am As Global.System.Nullable(Of Date),  _
                    ByVal Erteilt_Durch As String,  _
                    ByVal Erteilt_Wie As String,  _
                    ByVal ABA_Status As String,  _
                    ByVal Kostenstelle_1 As String,  _
                    ByVal Kostenstelle_2 As String,  _
                    ByVal Termin As String,  _
                    ByVal Zeit As String,  _
                    ByVal Rechnungskopien As Global.System.Nullable(Of Short),  _
                    ByVal BankEinzug As Global.System.Nullable(Of Boolean),  _
                    ByVal Bankname As String,  _
                    ByVal BLZ As String,  _
                    ByVal BankKonto As String,  _
                    ByVal KontoInhaber As String,  _
                    ByVal FälligkeitsID As Global.System.Nullable(Of Integer),  _
                    ByVal InterneInfo As String,  _
                    ByVal LagerBuchen As Boolean,  _
                    ByVal B_Suchname As String,  _
                    ByVal WieBezahlt As Global.System.Nullable(Of Short),  _
                    ByVal ArbeitAnfang As Global.System.Nullable(Of Date),  _
                    ByVal ArbeitEnde As Global.System.Nullable(Of Date),  _
                    ByVal Mareon_Auftrag As Boolean,  _
                    ByVal Mareon_AuftragsTyp As String,  _
                    ByVal Mareon_RechnungsTyp As String,  _
                    ByVal Mareon_EPSchlüssel As String,  _
                    ByVal Mareon_JobNummer As String,  _
                    ByVal Mareon_InvoiceMareon As String,  _
                    ByVal Mareon_InvoiceERP As String,  _
                    ByVal Mareon_InvoiceAmount As Global.System.Nullable(Of Double),  _
                    ByVal Mareon_RechnungGesendet As Boolean,  _
                    ByVal Mareon_RechnungStatus As String,  _
                    ByVal Mareon_Schätzkosten As Global.System.Nullable(Of Double),  _
                    ByVal ZuHändenDrucken As Boolean,  _
                    ByVal Kupferpreis As Global.System.Nullable(Of Double),  _
                    ByVal ProvisionsEmpfänger As Global.System.Nullable(Of Integer),  _
                    ByVal ProvisionsSatz As Global.System.Nullable(Of Double),  _
                    ByVal LfdNr_Termin As String,  _
                    ByVal P_Suchname As String,  _
                    ByVal P_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal P_Gruppe As Global.System.Nullable(Of Integer),  _
                    ByVal P_Anrede As String,  _
                    ByVal P_Name1 As String,  _
                    ByVal P_Name2 As String,  _
                    ByVal P_Name3 As String,  _
                    ByVal P_Strasse As String,  _
                    ByVal P_PLZ As String,  _
                    ByVal P_Ort As String,  _
                    ByVal P_Telefon As String,  _
                    ByVal WB_KundenNummer As Global.System.Nullable(Of Integer),  _
                    ByVal WB_Gruppe As Global.System.Nullable(Of Integer),  _
                    ByVal RG_GedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal AG_GedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal LS_GedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal ProjektNummer As String,  _
                    ByVal Kommission As String,  _
                    ByVal PDA_Status As Global.System.Nullable(Of Short),  _
                    ByVal Datum_Abgleich As Global.System.Nullable(Of Date),  _
                    ByVal BilderDrucken As Boolean,  _
                    ByVal Handy As String,  _
                    ByVal B_Handy As String,  _
                    ByVal Leerzeilen As Global.System.Nullable(Of Short),  _
                    ByVal AB_Gedruckt As Boolean,  _
                    ByVal Land As String,  _
                    ByVal B_Land As String,  _
                    ByVal P_Land As String,  _
                    ByVal AuftragsNummer As String,  _
                    ByVal Para35aTextDrucken As Boolean,  _
                    ByVal BearbeitungSperren As Boolean,  _
                    ByVal AuftragErhaltenAm As Global.System.Nullable(Of Date),  _
                    ByVal AuftragGedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal AuftragGedruckt As Boolean,  _
                    ByVal VertretenDurch As String,  _
                    ByVal GesamtBetrag As Global.System.Nullable(Of Double),  _
                    ByVal GutschriftGedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal GutschriftGedruckt As Boolean,  _
                    ByVal VomMonteurFreigegeben As Boolean,  _
                    ByVal ZurVerrechnungFreigegeben As Boolean,  _
                    ByVal ArbeitsAuftragGedrucktAm As Global.System.Nullable(Of Date),  _
                    ByVal ArbeitsAuftragGedruckt As Boolean,  _
                    ByVal Lieferdatum As Global.System.Nullable(Of Date),  _
                    ByVal LeistungsDatum As Global.System.Nullable(Of Date),  _
                    ByVal AktuelleTerminNr As String,  _
                    ByVal Vor_BestellNrUnter As Boolean,  _
                    ByVal Vor_LangtextDrucken As Boolean,  _
                    ByVal Vor_ÜberträgeDrucken As Boolean,  _
                    ByVal Vor_MengenEinheitDrucken As Boolean,  _
                    ByVal Vor_MengenEinheitExtraZeile As Boolean,  _
                    ByVal Vor_RabattTextDrucken As Boolean,  _
                    ByVal Vor_VorgangsNrUnter As Boolean,  _
                    ByVal Vor_VorDruckPositionieren As Boolean,  _
                    ByVal Vor_LSMitPreise As Boolean,  _
                    ByVal Vor_AbAdresseImmerDrucken As Boolean,  _
                    ByVal Vor_ExterneBemerkungDrucken As Boolean,  _
                    ByVal Vor_TeilRechnungMitMwst As Boolean,  _
                    ByVal Vor_Druckvorlage As Global.System.Nullable(Of Integer),  _
                    ByVal Zeitspanne As String,  _
                    ByVal MobilErfasst As Boolean,  _
                    ByVal ZuschlagMulti As Global.System.Nullable(Of Double),  _
                    ByVal ListeMulti As Global.System.Nullable(Of Double),  _
                    ByVal Vor_LeerzeilenImPaket As Boolean,  _
                    ByVal Termin_Dauer As Global.System.Nullable(Of Double),  _
                    ByVal Termin_Art As Global.System.Nullable(Of Integer),  _
                    ByVal ArbeitenAbgeschlossen As Boolean,  _
                    ByVal ArbeitenNochOffen As Boolean,  _
                    ByVal Mareon_RealJobNummer As String,  _
                    ByVal Mareon_Barcode As String,  _
                    ByVal StundenberichtPDF As String,  _
                    ByVal Mareon_estg35a As Global.System.Nullable(Of Integer),  _
                    ByVal Mareon_Mieterschaden As Boolean,  _
                    ByVal Mareon_Versicherungsfall As Boolean,  _
                    ByVal Vor_PosWahlfrei As Boolean,  _
                    ByVal Mareon_RealSubUNR As String,  _
                    ByVal Mareon_SubUNR As String,  _
                    ByVal DurchgeführteArbeiten As String,  _
                    ByVal HistorieText As String,  _
                    ByVal MesswerteText As String,  _
                    ByVal AusstattungText As String,  _
                    ByVal Name4 As String,  _
                    ByVal B_Name4 As String,  _
                    ByVal SammelRgNr As String,  _
                    ByVal IDBankverbindung As Global.System.Nullable(Of Integer),  _
                    ByVal Mareon_PN As String,  _
                    ByVal Mareon_UNR As String,  _
                    ByVal Erinnern As Boolean,  _
                    ByVal ErinnerungAm As Global.System.Nullable(Of Date),  _
                    ByVal SkontoZielZuMonatsEnde As Boolean,  _
                    ByVal ZahlzielZuMonatsEnde As Boolean,  _
                    ByVal Mareon_IsPDFVorhanden As Boolean,  _
                    ByVal OZMASKE As String,  _
                    ByVal StartOZ As String,  _
                    ByVal OZSchrittweite As Global.System.Nullable(Of Short),  _
                    ByVal AW_Taktung As Global.System.Nullable(Of Short)) As Integer
            ' Nummer is the only argument whose Nothing value is refused rather than written as
            ' NULL. The check runs before any parameter is assigned, so a rejected call leaves
            ' every parameter holding whatever value the previous call put there. The connection
            ' is not opened in that case, because the throw comes well before the connection
            ' handling at the end.
            If (Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                ' Parameters are addressed by position, not by name. Index 0 must therefore line
                ' up with the first parameter in the insert command's collection, index 1 with the
                ' second, and so on up to 201. Reordering, adding or removing an argument here
                ' without the same change in the command's parameter collection would silently
                ' write values into the wrong columns. The CType to String is an identity
                ' conversion on a value that is already a String.
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            If (Bezeichnung Is Nothing) Then
                ' For every optional String argument the test is a reference check against
                ' Nothing. Only Nothing becomes DBNull.Value. A zero-length string is not Nothing,
                ' so it is passed through unchanged and stored as an empty value rather than NULL.
                ' Callers that want NULL must pass Nothing explicitly.
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            If (RechnungNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(RechnungNummer,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(LieferscheinNummer,String)
            End If
            If (AngebotsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(AngebotsNummer,String)
            End If
            ' Nullable arguments use the opposite branch order from the String ones: HasValue True
            ' sends the unwrapped value, and HasValue False sends DBNull.Value. Gruppe is typed
            ' Byte, so callers are limited to 0 through 255 at compile time. The similarly named
            ' B_Gruppe, P_Gruppe and WB_Gruppe further down are Integer instead. A value such as
            ' 300 can therefore be written to those three but cannot even be passed here.
            If (Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Gruppe.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            ' KundenNummer goes out as an Integer when present. For example, Nothing for this
            ' argument yields DBNull.Value at index 6, while 0 is a real value and is written as
            ' 0, not as NULL. The same distinction between "no value" and zero holds for every
            ' Nullable numeric argument in this method.
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Anrede,String)
            End If
            ' Name1 through Name3 fill indexes 8, 9 and 10 in order. Name4 is not next to them: it
            ' sits near the end of the list at index 187. Code that builds these arguments from a
            ' name array must map the fourth element to that later position.
            If (Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Name2,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Name3,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Strasse,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Ort,String)
            End If
            If (VorNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(VorNummer,String)
            End If
            If (VorText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(VorText,String)
            End If
            If (SchlussNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(SchlussNummer,String)
            End If
            If (SchlussText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(SchlussText,String)
            End If
            If (ZahlNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ZahlNummer,String)
            End If
            If (ZahlBedingung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(ZahlBedingung,String)
            End If
            ' The three date arguments ErfassungsDatum, RechnungsDatum and BuchungsDatum fill
            ' indexes 20, 21 and 22. Each Date is passed exactly as given, including its
            ' time-of-day part. No truncation to the date alone happens here. Any range limit
            ' narrower than the .NET Date type is left to the parameter definition or the
            ' database.
            If (ErfassungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(ErfassungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (RechnungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(RechnungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (BuchungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(BuchungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (SachbearbeiterNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(SachbearbeiterNummer,String)
            End If
            ' The printed and booked flags at indexes 24 through 27 are Nullable(Of Boolean), so
            ' each can hold three states: True, False, or DBNull.Value when the caller passes
            ' Nothing. This differs from the plain Boolean arguments later in the list, which can
            ' never produce NULL.
            If (LS_Gedruckt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(LS_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (AG_Gedruckt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(AG_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (RG_Gedruckt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(RG_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Gebucht.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Gebucht.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Konto,String)
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(GegenKonto,String)
            End If
            ' Rabatt and Skonto are passed as Double without rounding or range checks. A caller's
            ' 2.5 arrives as 2.5 at index 30 or 31. How a fractional value is stored then depends
            ' on the parameter's declared type, not on anything this method does.
            If (Rabatt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Beschreibung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Beschreibung,String)
            End If
            If (KalkulationsArt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(KalkulationsArt,String)
            End If
            ' KalkulationNettoPreis is declared as String and is written as text at index 34 with
            ' no numeric conversion. A caller holding a number must format it before calling, and
            ' the formatting chosen there is what the column receives.
            If (KalkulationNettoPreis Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(KalkulationNettoPreis,String)
            End If
            ' KalkulationsMulti at index 35 is a Double written as given. A value of 1.0 and an
            ' absent value are not the same here: 1.0 is stored as a number, while Nothing is
            ' stored as NULL.
            If (KalkulationsMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(KalkulationsMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Art.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Art.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            ' SkontoZiel and ZahlungZiel are Short, so callers can pass values from -32768 to
            ' 32767. Because the argument is already typed Short, a larger number fails at the
            ' caller's conversion, before this method runs, rather than at the database. A present
            ' value of 14, for example, is written as 14 at index 37.
            If (SkontoZiel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(SkontoZiel.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (ZahlungZiel.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(ZahlungZiel.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (VorgangsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(VorgangsNummer,String)
            End If
            ' Abgeschlossen, Kopieren and Bezahlt at indexes 40 through 42 are independent
            ' three-state flags. The method does not enforce any relationship between them, so any
            ' combination of True, False and NULL is written exactly as given.
            If (Abgeschlossen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Abgeschlossen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Kopieren.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Kopieren.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Bezahlt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Bezahlt.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (GutschriftsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(GutschriftsNummer,String)
            End If
            ' The B_ prefixed arguments fill indexes 44 through 52 using the same null rules as
            ' the unprefixed customer fields at 6 through 13. The order is KundenNummer, Gruppe,
            ' Anrede, Name1, Name2, Name3, Strasse, PLZ and Ort. Here, though, Gruppe is an
            ' Integer rather than a Byte. B_Suchname, B_Telefon, B_Handy, B_Land and B_Name4 are
            ' scattered later in the list, at 87, 67, 129, 133 and 188.
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (B_Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(B_Gruppe.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(B_Ort,String)
            End If
            ' MWST at index 53 is a Double passed as given, with no check on its range or scale. A
            ' caller passing 19 and one passing 0.19 both have their number stored unchanged, and
            ' only code reading the column decides what it means.
            If (MWST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Sachbearbeiter,String)
            End If
            If (ArbeitsAuftragsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(ArbeitsAuftragsNummer,String)
            End If
            If (ArbeitsauftragBemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(ArbeitsauftragBemerkung,String)
            End If
            If (Monteur Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Monteur,String)
            End If
            ' AusstattungsNummer at index 58 is a Nullable Integer. Unlike WartungsAuftragsNummer
            ' and ArbeitsAuftragsNummer, which are Strings at 59 and 55, this one cannot carry
            ' leading zeros or letters.
            If (AusstattungsNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (WartungsAuftragsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(WartungsAuftragsNummer,String)
            End If
            ' Hauswährung and Druckwährung at indexes 60 and 61 are Short values passed unchanged.
            ' The method does no currency conversion or lookup, so both are stored exactly as the
            ' caller supplies them.
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (Suchname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(Suchname,String)
            End If
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(PreisGruppe,String)
            End If
            ' MwstDruck at index 64 is a Short, separate from the Double MWST at 53. The two are
            ' written independently, with no cross-check between them.
            If (MwstDruck.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(MwstDruck.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Gewerk,String)
            End If
            If (Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(Telefon,String)
            End If
            If (B_Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(B_Telefon,String)
            End If
            If (SonderBemerkung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(SonderBemerkung,String)
            End If
            ' VorherAnrufen at index 69 is another three-state Nullable Boolean. Passing Nothing
            ' writes NULL rather than False, which a later reader may treat differently from an
            ' explicit False.
            If (VorherAnrufen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(VorherAnrufen.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            ' Erteilt_Am, Erteilt_Durch and Erteilt_Wie at indexes 70 through 72 are handled
            ' independently. A date can be stored with no accompanying text, or the reverse,
            ' because each follows only its own null check.
            If (Erteilt_Am.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(Erteilt_Am.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Erteilt_Durch Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(Erteilt_Durch,String)
            End If
            If (Erteilt_Wie Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(Erteilt_Wie,String)
            End If
            If (ABA_Status Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(ABA_Status,String)
            End If
            If (Kostenstelle_1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(Kostenstelle_1,String)
            End If
            If (Kostenstelle_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(Kostenstelle_2,String)
            End If
            ' Termin and Zeit at indexes 76 and 77 are Strings, not Date values. Whatever text the
            ' caller formats is stored as is, without parsing or validation.
            If (Termin Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(Zeit,String)
            End If
            ' Rechnungskopien at index 78 is a Short count passed as given. Zero is written as 0
            ' and Nothing as NULL, and no lower or upper bound is applied here.
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            ' BankEinzug at index 79 is a Nullable Boolean. The bank text fields that follow at 80
            ' through 83 are written whether or not it is True, so the method leaves any
            ' dependency between them to the caller.
            If (BankEinzug.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(BankEinzug.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Bankname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(Bankname,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(BLZ,String)
            End If
            If (BankKonto Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(BankKonto,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(KontoInhaber,String)
            End If
            ' FälligkeitsID at index 84 is a Nullable Integer written as given. The method does
            ' not check that the referenced value exists, so any such check happens at the
            ' database or not at all.
            If (FälligkeitsID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(FälligkeitsID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (InterneInfo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(InterneInfo,String)
            End If
            ' LagerBuchen is the first argument declared as a plain Boolean, so there is no
            ' branch: a value is always written, and this column can never receive NULL from this
            ' method. Callers that have no value must still choose True or False. The CType is an
            ' identity conversion.
            Me.Adapter.InsertCommand.Parameters(86).Value = CType(LagerBuchen,Boolean)
            If (B_Suchname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(B_Suchname,String)
            End If
            ' WieBezahlt at index 88 is a Short. ArbeitAnfang and ArbeitEnde at 89 and 90 follow
            ' as Dates. No ordering check is made, so an end earlier than the start is written
            ' unchanged.
            If (WieBezahlt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(WieBezahlt.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (ArbeitAnfang.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(ArbeitAnfang.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (ArbeitEnde.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(90).Value = CType(ArbeitEnde.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            ' Mareon_Auftrag at index 91 is a plain Boolean that is always written. The Mareon_
            ' string fields after it are still nullable individually. A row can therefore have
            ' this flag True with every Mareon_ text NULL, or the reverse.
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(Mareon_Auftrag,Boolean)
            If (Mareon_AuftragsTyp Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(Mareon_AuftragsTyp,String)
            End If
            If (Mareon_RechnungsTyp Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(93).Value = CType(Mareon_RechnungsTyp,String)
            End If
            If (Mareon_EPSchlüssel Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(Mareon_EPSchlüssel,String)
            End If
            If (Mareon_JobNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(95).Value = CType(Mareon_JobNummer,String)
            End If
            If (Mareon_InvoiceMareon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(96).Value = CType(Mareon_InvoiceMareon,String)
            End If
            If (Mareon_InvoiceERP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(97).Value = CType(Mareon_InvoiceERP,String)
            End If
            ' Mareon_InvoiceAmount at index 98 is a Double passed without rounding. It is not
            ' compared with GesamtBetrag at 142 or any other amount before the insert.
            If (Mareon_InvoiceAmount.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(Mareon_InvoiceAmount.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            ' Mareon_RechnungGesendet at index 99 is a plain Boolean and is always written.
            ' Mareon_RechnungStatus at 100, by contrast, becomes NULL when Nothing is passed.
            Me.Adapter.InsertCommand.Parameters(99).Value = CType(Mareon_RechnungGesendet,Boolean)
            If (Mareon_RechnungStatus Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(100).Value = CType(Mareon_RechnungStatus,String)
            End If
            If (Mareon_Schätzkosten.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(101).Value = CType(Mareon_Schätzkosten.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            ' ZuHändenDrucken at index 102 is a plain Boolean, so it always carries a value.
            ' Kupferpreis at 103 and the ProvisionsSatz Double at 105 follow with the usual
            ' Nullable handling.
            Me.Adapter.InsertCommand.Parameters(102).Value = CType(ZuHändenDrucken,Boolean)
            If (Kupferpreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(103).Value = CType(Kupferpreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            ' ProvisionsEmpfänger at index 104 is a Nullable Integer. ProvisionsSatz at 105 is
            ' written independently, so a rate can be stored without a recipient, or the reverse.
            If (ProvisionsEmpfänger.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(104).Value = CType(ProvisionsEmpfänger.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (ProvisionsSatz.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(105).Value = CType(ProvisionsSatz.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            If (LfdNr_Termin Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(106).Value = CType(LfdNr_Termin,String)
            End If
            ' The P_ prefixed block occupies indexes 107 through 117. In this group Suchname comes
            ' first at 107, followed by KundenNummer, Gruppe, Anrede, Name1 to Name3, Strasse,
            ' PLZ, Ort and Telefon. That order differs from the B_ block at 44, so these blocks
            ' cannot be filled by one shared offset table. P_Land is separate at 134.
            If (P_Suchname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(107).Value = CType(P_Suchname,String)
            End If
            If (P_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(108).Value = CType(P_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (P_Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(109).Value = CType(P_Gruppe.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (P_Anrede Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(110).Value = CType(P_Anrede,String)
            End If
            If (P_Name1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(111).Value = CType(P_Name1,String)
            End If
            If (P_Name2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(112).Value = CType(P_Name2,String)
            End If
            If (P_Name3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(113).Value = CType(P_Name3,String)
            End If
            If (P_Strasse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(114).Value = CType(P_Strasse,String)
            End If
            If (P_PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(115).Value = CType(P_PLZ,String)
            End If
            If (P_Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(116).Value = CType(P_Ort,String)
            End If
            If (P_Telefon Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(117).Value = CType(P_Telefon,String)
            End If
            ' WB_KundenNummer and WB_Gruppe at indexes 118 and 119 are the only WB_ arguments.
            ' Both are Nullable Integer and follow the standard HasValue rule.
            If (WB_KundenNummer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(118).Value = CType(WB_KundenNummer.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (WB_Gruppe.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(119).Value = CType(WB_Gruppe.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            ' RG_GedrucktAm, AG_GedrucktAm and LS_GedrucktAm at 120 through 122 are independent of
            ' the matching flags at 24 through 26. The method will store a print date while the
            ' flag is False or NULL, and vice versa.
            If (RG_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(120).Value = CType(RG_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (AG_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(121).Value = CType(AG_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (LS_GedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(122).Value = CType(LS_GedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (ProjektNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(123).Value = CType(ProjektNummer,String)
            End If
            If (Kommission Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(124).Value = CType(Kommission,String)
            End If
            ' PDA_Status at index 125 is a Nullable Short and Datum_Abgleich at 126 a Nullable
            ' Date. Both are stored exactly as supplied.
            If (PDA_Status.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(125).Value = CType(PDA_Status.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (Datum_Abgleich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(126).Value = CType(Datum_Abgleich.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            ' BilderDrucken at index 127 is a plain Boolean. Its False value is written as False,
            ' never as NULL.
            Me.Adapter.InsertCommand.Parameters(127).Value = CType(BilderDrucken,Boolean)
            If (Handy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(128).Value = CType(Handy,String)
            End If
            If (B_Handy Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(129).Value = CType(B_Handy,String)
            End If
            ' Leerzeilen at index 130 is a Nullable Short count. Negative values are not rejected
            ' here.
            If (Leerzeilen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(130).Value = CType(Leerzeilen.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(130).Value = Global.System.DBNull.Value
            End If
            ' AB_Gedruckt is declared as a plain Boolean, unlike LS_Gedruckt, AG_Gedruckt and
            ' RG_Gedruckt at 24 through 26, which are Nullable. This column therefore always gets
            ' True or False from this method.
            Me.Adapter.InsertCommand.Parameters(131).Value = CType(AB_Gedruckt,Boolean)
            ' Land, B_Land and P_Land fill indexes 132, 133 and 134 in a row, even though the rest
            ' of their address blocks sit far earlier in the list.
            If (Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(132).Value = CType(Land,String)
            End If
            If (B_Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(133).Value = CType(B_Land,String)
            End If
            If (P_Land Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(134).Value = CType(P_Land,String)
            End If
            If (AuftragsNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(135).Value = CType(AuftragsNummer,String)
            End If
            ' Para35aTextDrucken and BearbeitungSperren at indexes 136 and 137 are plain Booleans
            ' written without a branch.
            Me.Adapter.InsertCommand.Parameters(136).Value = CType(Para35aTextDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(137).Value = CType(BearbeitungSperren,Boolean)
            If (AuftragErhaltenAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(138).Value = CType(AuftragErhaltenAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            ' AuftragGedrucktAm at index 139 is nullable, while AuftragGedruckt at 140 is not. A
            ' caller can record the flag as True with no date, or set a date while leaving the
            ' flag False.
            If (AuftragGedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(139).Value = CType(AuftragGedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(139).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(140).Value = CType(AuftragGedruckt,Boolean)
            If (VertretenDurch Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(141).Value = CType(VertretenDurch,String)
            End If
            ' GesamtBetrag at index 142 is stored as the caller computed it. The method does not
            ' derive it from line items or compare it with other amounts.
            If (GesamtBetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(142).Value = CType(GesamtBetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (GutschriftGedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(143).Value = CType(GutschriftGedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            ' GutschriftGedruckt, VomMonteurFreigegeben and ZurVerrechnungFreigegeben at indexes
            ' 144 through 146 are three plain Booleans. Each one always receives a value.
            Me.Adapter.InsertCommand.Parameters(144).Value = CType(GutschriftGedruckt,Boolean)
            Me.Adapter.InsertCommand.Parameters(145).Value = CType(VomMonteurFreigegeben,Boolean)
            Me.Adapter.InsertCommand.Parameters(146).Value = CType(ZurVerrechnungFreigegeben,Boolean)
            If (ArbeitsAuftragGedrucktAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(147).Value = CType(ArbeitsAuftragGedrucktAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            ' ArbeitsAuftragGedruckt at index 148 always gets a value, while its date at 147 may
            ' be NULL.
            Me.Adapter.InsertCommand.Parameters(148).Value = CType(ArbeitsAuftragGedruckt,Boolean)
            If (Lieferdatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(149).Value = CType(Lieferdatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            ' LeistungsDatum at index 150 and Lieferdatum at 149 are independent Nullable Dates.
            ' The method does not copy one into the other when one of them is missing.
            If (LeistungsDatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(150).Value = CType(LeistungsDatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            If (AktuelleTerminNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(151).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(151).Value = CType(AktuelleTerminNr,String)
            End If
            ' Indexes 152 through 163 are a run of twelve Vor_ flags, all plain Booleans. They are
            ' written one after another with no branches, so each of them always receives True or
            ' False.
            Me.Adapter.InsertCommand.Parameters(152).Value = CType(Vor_BestellNrUnter,Boolean)
            Me.Adapter.InsertCommand.Parameters(153).Value = CType(Vor_LangtextDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(154).Value = CType(Vor_ÜberträgeDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(155).Value = CType(Vor_MengenEinheitDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(156).Value = CType(Vor_MengenEinheitExtraZeile,Boolean)
            Me.Adapter.InsertCommand.Parameters(157).Value = CType(Vor_RabattTextDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(158).Value = CType(Vor_VorgangsNrUnter,Boolean)
            Me.Adapter.InsertCommand.Parameters(159).Value = CType(Vor_VorDruckPositionieren,Boolean)
            Me.Adapter.InsertCommand.Parameters(160).Value = CType(Vor_LSMitPreise,Boolean)
            Me.Adapter.InsertCommand.Parameters(161).Value = CType(Vor_AbAdresseImmerDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(162).Value = CType(Vor_ExterneBemerkungDrucken,Boolean)
            Me.Adapter.InsertCommand.Parameters(163).Value = CType(Vor_TeilRechnungMitMwst,Boolean)
            ' Vor_Druckvorlage at index 164 is the one Vor_ argument that is Nullable, an Integer.
            ' It becomes NULL when the caller passes Nothing.
            If (Vor_Druckvorlage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(164).Value = CType(Vor_Druckvorlage.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(164).Value = Global.System.DBNull.Value
            End If
            If (Zeitspanne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(165).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(165).Value = CType(Zeitspanne,String)
            End If
            ' MobilErfasst at index 166 always receives True or False. ZuschlagMulti and
            ' ListeMulti at 167 and 168 are nullable Doubles, so leaving either unset yields NULL
            ' rather than 0 or 1.
            Me.Adapter.InsertCommand.Parameters(166).Value = CType(MobilErfasst,Boolean)
            If (ZuschlagMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(167).Value = CType(ZuschlagMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(167).Value = Global.System.DBNull.Value
            End If
            If (ListeMulti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(168).Value = CType(ListeMulti.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            ' Vor_LeerzeilenImPaket at index 169 is a plain Boolean that sits apart from the other
            ' Vor_ flags at 152 through 163. The same applies to Vor_PosWahlfrei at 180, so a
            ' maintainer cannot assume the Vor_ flags are contiguous.
            Me.Adapter.InsertCommand.Parameters(169).Value = CType(Vor_LeerzeilenImPaket,Boolean)
            ' Termin_Dauer at index 170 is a Double and Termin_Art at 171 an Integer, both
            ' nullable. No unit conversion is applied to the duration.
            If (Termin_Dauer.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(170).Value = CType(Termin_Dauer.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            If (Termin_Art.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(171).Value = CType(Termin_Art.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(171).Value = Global.System.DBNull.Value
            End If
            ' ArbeitenAbgeschlossen and ArbeitenNochOffen at indexes 172 and 173 are written
            ' independently. Both can be True, or both False, in the stored row, since nothing
            ' here ties them together.
            Me.Adapter.InsertCommand.Parameters(172).Value = CType(ArbeitenAbgeschlossen,Boolean)
            Me.Adapter.InsertCommand.Parameters(173).Value = CType(ArbeitenNochOffen,Boolean)
            If (Mareon_RealJobNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(174).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(174).Value = CType(Mareon_RealJobNummer,String)
            End If
            If (Mareon_Barcode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(175).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(175).Value = CType(Mareon_Barcode,String)
            End If
            ' StundenberichtPDF at index 176 is a String like the other text fields. Only the text
            ' passed in is stored; no file is read or checked.
            If (StundenberichtPDF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(176).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(176).Value = CType(StundenberichtPDF,String)
            End If
            ' Mareon_estg35a at index 177 is a Nullable Integer. It is written independently of
            ' the plain Boolean Para35aTextDrucken at 136.
            If (Mareon_estg35a.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(177).Value = CType(Mareon_estg35a.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(177).Value = Global.System.DBNull.Value
            End If
            ' Mareon_Mieterschaden and Mareon_Versicherungsfall at 178 and 179, plus
            ' Vor_PosWahlfrei at 180, are plain Booleans that always receive a value.
            Me.Adapter.InsertCommand.Parameters(178).Value = CType(Mareon_Mieterschaden,Boolean)
            Me.Adapter.InsertCommand.Parameters(179).Value = CType(Mareon_Versicherungsfall,Boolean)
            Me.Adapter.InsertCommand.Parameters(180).Value = CType(Vor_PosWahlfrei,Boolean)
            If (Mareon_RealSubUNR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(181).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(181).Value = CType(Mareon_RealSubUNR,String)
            End If
            If (Mareon_SubUNR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(182).Value = CType(Mareon_SubUNR,String)
            End If
            ' The long text arguments at indexes 183 through 186 get the same Nothing check as
            ' short ones. Any length limit comes from the command's parameter definitions or the
            ' database, not from this method.
            If (DurchgeführteArbeiten Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(183).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(183).Value = CType(DurchgeführteArbeiten,String)
            End If
            If (HistorieText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(184).Value = CType(HistorieText,String)
            End If
            If (MesswerteText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(185).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(185).Value = CType(MesswerteText,String)
            End If
            If (AusstattungText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(186).Value = CType(AusstattungText,String)
            End If
            If (Name4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(187).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(187).Value = CType(Name4,String)
            End If
            If (B_Name4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(188).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(188).Value = CType(B_Name4,String)
            End If
            ' SammelRgNr at index 189 is a String. It is stored without any reference check
            ' against other rows.
            If (SammelRgNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(189).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(189).Value = CType(SammelRgNr,String)
            End If
            ' IDBankverbindung at index 190 is written alongside the free-text bank fields at 80
            ' through 83. Both forms can be stored in one row, since neither is cleared when the
            ' other is supplied.
            If (IDBankverbindung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(190).Value = CType(IDBankverbindung.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(190).Value = Global.System.DBNull.Value
            End If
            If (Mareon_PN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(191).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(191).Value = CType(Mareon_PN,String)
            End If
            If (Mareon_UNR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(192).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(192).Value = CType(Mareon_UNR,String)
            End If
            ' Erinnern at index 193 is a plain Boolean, while ErinnerungAm at 194 is nullable. A
            ' True flag with a NULL date is accepted.
            Me.Adapter.InsertCommand.Parameters(193).Value = CType(Erinnern,Boolean)
            If (ErinnerungAm.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(194).Value = CType(ErinnerungAm.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(194).Value = Global.System.DBNull.Value
            End If
            ' SkontoZielZuMonatsEnde, ZahlzielZuMonatsEnde and Mareon_IsPDFVorhanden at indexes
            ' 195 through 197 are plain Booleans. Each of them always receives a value.
            Me.Adapter.InsertCommand.Parameters(195).Value = CType(SkontoZielZuMonatsEnde,Boolean)
            Me.Adapter.InsertCommand.Parameters(196).Value = CType(ZahlzielZuMonatsEnde,Boolean)
            Me.Adapter.InsertCommand.Parameters(197).Value = CType(Mareon_IsPDFVorhanden,Boolean)
            ' OZMASKE and StartOZ at 198 and 199 are Strings stored verbatim. OZSchrittweite at
            ' 200 is a Nullable Short, so a step of 0 is written as 0 while Nothing gives NULL.
            If (OZMASKE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(198).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(198).Value = CType(OZMASKE,String)
            End If
            If (StartOZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(199).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(199).Value = CType(StartOZ,String)
            End If
            If (OZSchrittweite.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(200).Value = CType(OZSchrittweite.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(200).Value = Global.System.DBNull.Value
            End If
            ' AW_Taktung fills index 201, the last parameter. The highest index written is one
            ' less than the 202 arguments, which is consistent with numbering from 0. An argument
            ' added after this one would need index 202.
            If (AW_Taktung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(201).Value = CType(AW_Taktung.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(201).Value = Global.System.DBNull.Value
            End If
            ' The state is captured before any change, so the Finally block can later tell whether
            ' this method opened the connection itself. That check is what lets the method leave a
            ' caller's already-open connection untouched.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            ' ConnectionState is a flags enumeration, so the test masks out the Open bit instead
            ' of comparing for equality. For example, with a Closed connection, Closed And Open is
            ' 0, which differs from Open, so the connection is opened. With an Open connection the
            ' mask yields Open and the connection is left alone.
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' This opens the connection object attached to the insert command. Any other
                ' commands sharing that connection object see it open until the Finally block
                ' below closes it.
                Me.Adapter.InsertCommand.Connection.Open
            End If
            ' Try/Finally guarantees that the closing step runs even when ExecuteNonQuery throws.
            ' The exception itself still propagates to the caller unchanged.
            Try 
                ' ExecuteNonQuery returns the affected-row count reported by the provider. That
                ' number is handed back to the caller without any check that it equals 1.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' The connection is closed only if it was Closed before this call. Example: a
                ' caller that opened the connection for a batch of inserts finds it still open
                ' afterwards. A caller that passed a closed connection gets it back closed,
                ' whether the insert succeeded or threw.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
