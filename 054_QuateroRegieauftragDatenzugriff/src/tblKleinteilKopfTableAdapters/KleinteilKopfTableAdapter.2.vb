' Writes one row's values to the database through the adapter's UpdateCommand and returns how many
' rows that command changed. The single Update overload takes 202 new column values and then two
' more arguments, Original_Nummer and Original_Zeitmarke. It copies each argument into the
' command's parameter collection by position, index 0 through 203. A String argument that is
' Nothing, or a Nullable argument with no value, becomes DBNull, while plain Boolean arguments
' always go in as True or False. After binding, the connection is opened only when needed, the
' command runs once, and the connection is closed again only if it was closed before the call.
Option Strict Off
Option Explicit On

Namespace tblKleinteilKopfTableAdapters
    
    Partial Public Class KleinteilKopfTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' The result is whatever ExecuteNonQuery reports as the affected-row count. A result of 0
        ''' means the command changed nothing, and no exception is raised for that, so a caller that
        ''' expects the row to be written must test the returned value. DataObjectMethodAttribute
        ''' with Update and True marks this overload as the default update method for data-source
        ''' components that find methods by attribute. DebuggerNonUserCode lets the debugger step
        ''' over the whole body when only user code is being debugged. Overridable lets a derived
        ''' adapter replace the method while keeping this signature.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overridable Overloads Function Update( _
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
                    ByVal AW_Taktung As Global.System.Nullable(Of Short),  _
                    ByVal Original_Nummer As String,  _
                    ByVal Original_Zeitmarke() As Byte) As Integer
            ' Nummer is the only new-value argument that is rejected when it is Nothing; every
            ' other String argument turns into a database NULL instead. The check runs before any
            ' parameter is set. A Nothing here therefore leaves every parameter value on the
            ' command exactly as the previous call left it.
            If (Nummer Is Nothing) Then
                ' The literal is what the exception reports as ParamName. Nothing ties it to the
                ' argument's real name, so renaming the argument means editing this string by hand
                ' as well.
                Throw New Global.System.ArgumentNullException("Nummer")
            Else
                ' Index 0 must match the first parameter in UpdateCommand.Parameters, because
                ' every binding in this method works by position, not by name. The argument order,
                ' the indexes used here and the order of the command's parameters must stay in
                ' step. Inserting a column in the middle means renumbering every later index, up
                ' to 203, or values land in the wrong columns without any error.
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Nummer,String)
            End If
            ' Every String argument except Nummer and Original_Nummer follows this shape: Nothing
            ' becomes DBNull, and any other string passes through untouched. No trimming, length
            ' check or case change is applied here.
            If (Bezeichnung Is Nothing) Then
                ' DBNull.Value is stored rather than Nothing because ADO.NET parameters read a
                ' Nothing value as "not supplied", not as SQL NULL. Swapping this for Nothing
                ' would change what the database receives.
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Bezeichnung,String)
            End If
            ' The document numbers at indexes 2 to 4 are written exactly as given. Nothing here
            ' compares them with each other or with Nummer, so any uniqueness across rows is left
            ' to the database.
            If (RechnungNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RechnungNummer,String)
            End If
            If (LieferscheinNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LieferscheinNummer,String)
            End If
            If (AngebotsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(AngebotsNummer,String)
            End If
            ' A value-type argument arrives as Nullable so the caller can ask for NULL. If
            ' HasValue is False, DBNull is sent; otherwise the value itself is sent, zero
            ' included. For example, Gruppe = 0 writes 0, while a Gruppe with no value writes
            ' NULL. Gruppe is typed Byte, so only 0 to 255 can be passed, unlike B_Gruppe,
            ' P_Gruppe and WB_Gruppe, which are Integer.
            If (Gruppe.HasValue = true) Then
                ' The CType converts to the type the Nullable already holds, so the value itself
                ' does not change. The value is boxed into the parameter's Object-typed Value
                ' property, and the provider maps it by its runtime type.
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Gruppe.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            ' KundenNummer takes any Integer, negative values and zero included. No range or
            ' existence check happens here, so whether the number refers to a real record is
            ' decided elsewhere or by the database.
            If (KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Anrede,String)
            End If
            ' The name lines are not contiguous in the parameter order. Name1 to Name3 sit at
            ' indexes 8 to 10, but Name4 is far away at 187. Likewise, B_Name1 to B_Name3 use 47
            ' to 49 while B_Name4 uses 188. Anyone adding a field must not assume neighbouring
            ' names share neighbouring indexes.
            If (Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Name1,String)
            End If
            If (Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Name2,String)
            End If
            If (Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Name3,String)
            End If
            If (Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Strasse,String)
            End If
            ' PLZ is a String argument, so the text is sent unchanged; a value such as "0123"
            ' keeps its leading zero, because it is never parsed as a number here.
            If (PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(PLZ,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Ort,String)
            End If
            If (VorNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(VorNummer,String)
            End If
            If (VorText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(VorText,String)
            End If
            If (SchlussNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(SchlussNummer,String)
            End If
            If (SchlussText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(SchlussText,String)
            End If
            ' Number and text pairs such as ZahlNummer and ZahlBedingung, like VorNummer/VorText
            ' and SchlussNummer/SchlussText before them, are bound independently. Setting a number
            ' neither fills in nor clears the matching text, so one can be NULL while the other
            ' holds a value.
            If (ZahlNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ZahlNummer,String)
            End If
            If (ZahlBedingung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(ZahlBedingung,String)
            End If
            ' Date arguments reach the provider as DateTime values, time of day included. No
            ' truncation or time-zone conversion happens in this method, so the precision that
            ' survives depends on the column type on the database side.
            If (ErfassungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ErfassungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (RechnungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(RechnungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (BuchungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(BuchungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            ' SachbearbeiterNummer at index 23 and Sachbearbeiter at index 54 are two separate
            ' String arguments. Neither is derived from the other here, so a caller that changes
            ' one must pass a matching value for the other itself.
            If (SachbearbeiterNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(SachbearbeiterNummer,String)
            End If
            ' Every Boolean argument before index 86 is Nullable and can therefore write NULL:
            ' LS_Gedruckt, AG_Gedruckt, RG_Gedruckt, Gebucht, Abgeschlossen, Kopieren, Bezahlt,
            ' VorherAnrufen and BankEinzug. Every Boolean from LagerBuchen at 86 onward is a plain
            ' Boolean and can only write True or False.
            If (LS_Gedruckt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(LS_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (AG_Gedruckt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(AG_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (RG_Gedruckt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(RG_Gedruckt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Gebucht.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Gebucht.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Konto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Konto,String)
            End If
            If (GegenKonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(GegenKonto,String)
            End If
            ' Rabatt and Skonto are Double, meaning binary floating point. A value such as 0.1 is
            ' sent as the nearest Double, and nothing rounds it to a fixed number of decimals
            ' before the provider sees it.
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Skonto.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Skonto.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Beschreibung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Beschreibung,String)
            End If
            If (KalkulationsArt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(KalkulationsArt,String)
            End If
            ' KalkulationNettoPreis is a String even though its neighbours KalkulationsMulti and
            ' Rabatt are Double. Whatever text the caller passes is stored as is; no numeric
            ' parsing, culture handling or formatting is applied here.
            If (KalkulationNettoPreis Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(KalkulationNettoPreis,String)
            End If
            If (KalkulationsMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(KalkulationsMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Art.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Art.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            ' SkontoZiel and ZahlungZiel are Short, which limits them to -32768 through 32767. Any
            ' range error therefore occurs where the caller converts its value to Short, before
            ' this method runs, not inside it.
            If (SkontoZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(SkontoZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (ZahlungZiel.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(ZahlungZiel.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (VorgangsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(VorgangsNummer,String)
            End If
            ' Abgeschlossen here is a Nullable Boolean at index 40. ArbeitenAbgeschlossen at 172
            ' is a separate plain Boolean. The two are bound independently, and nothing keeps them
            ' consistent.
            If (Abgeschlossen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Abgeschlossen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Kopieren.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Kopieren.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Bezahlt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Bezahlt.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            ' GutschriftsNummer at 43 is unrelated in this code to GutschriftGedruckt at 144 and
            ' GutschriftGedrucktAm at 143. Each is taken from its own argument, so one can change
            ' without the others.
            If (GutschriftsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(GutschriftsNummer,String)
            End If
            ' Indexes 44 to 52 carry the B_ group: KundenNummer, Gruppe, Anrede, Name1 to Name3,
            ' Strasse, PLZ and Ort. The unprefixed group at 5 to 13 has Gruppe before
            ' KundenNummer, but here KundenNummer comes first, at 44, and Gruppe follows at 45 as
            ' an Integer rather than a Byte. Copying code between the two groups must account for
            ' both differences.
            If (B_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(B_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (B_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(B_Gruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (B_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(B_Anrede,String)
            End If
            If (B_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(B_Name1,String)
            End If
            If (B_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(B_Name2,String)
            End If
            If (B_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(B_Name3,String)
            End If
            If (B_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(B_Strasse,String)
            End If
            If (B_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(B_PLZ,String)
            End If
            If (B_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(B_Ort,String)
            End If
            ' MWST is a Double written as given. It is not combined with Rabatt, Skonto or
            ' GesamtBetrag here, so any total that depends on it must already be computed by the
            ' caller.
            If (MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Sachbearbeiter Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Sachbearbeiter,String)
            End If
            ' ArbeitsAuftragsNummer at 55, WartungsAuftragsNummer at 59 and AuftragsNummer at 135
            ' are three independent String arguments. None is derived from another in this method.
            If (ArbeitsAuftragsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ArbeitsAuftragsNummer,String)
            End If
            If (ArbeitsauftragBemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(ArbeitsauftragBemerkung,String)
            End If
            If (Monteur Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Monteur,String)
            End If
            If (AusstattungsNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(AusstattungsNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (WartungsAuftragsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(WartungsAuftragsNummer,String)
            End If
            ' Identifiers such as Hauswährung and Druckwährung contain non-ASCII letters, which
            ' Visual Basic allows. The file's encoding must preserve them for the code to compile.
            ' Both values are Short, with no value checked against any list here.
            If (Hauswährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Hauswährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Druckwährung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Druckwährung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            ' The search-name arguments are scattered across the order: Suchname at 62, B_Suchname
            ' at 87 and P_Suchname at 107. Each group's search name is separate from its name
            ' lines and is not built from them here.
            If (Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Suchname,String)
            End If
            If (PreisGruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(PreisGruppe,String)
            End If
            ' MwstDruck is a Short at 64, while MWST at 53 is a Double. Despite the similar names
            ' they are separate columns with different types, bound independently.
            If (MwstDruck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(MwstDruck.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Gewerk Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Gewerk,String)
            End If
            ' Phone numbers are spread out: Telefon 66, B_Telefon 67, P_Telefon 117, Handy 128 and
            ' B_Handy 129. All are plain Strings with no format check.
            If (Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Telefon,String)
            End If
            If (B_Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(B_Telefon,String)
            End If
            If (SonderBemerkung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(SonderBemerkung,String)
            End If
            If (VorherAnrufen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(VorherAnrufen.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Erteilt_Am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Erteilt_Am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Erteilt_Durch Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Erteilt_Durch,String)
            End If
            If (Erteilt_Wie Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Erteilt_Wie,String)
            End If
            ' ABA_Status is a String here, whereas PDA_Status at index 125 is a Nullable Short.
            ' Each keeps its own type, so a caller cannot pass one in place of the other.
            If (ABA_Status Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(ABA_Status,String)
            End If
            If (Kostenstelle_1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Kostenstelle_1,String)
            End If
            If (Kostenstelle_2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Kostenstelle_2,String)
            End If
            ' Termin and Zeit are Strings, not Date, so no date validation or conversion happens
            ' for them. This differs from ErfassungsDatum and the other Date arguments, which
            ' reach the provider as DateTime.
            If (Termin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Termin,String)
            End If
            If (Zeit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Zeit,String)
            End If
            If (Rechnungskopien.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Rechnungskopien.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            ' BankEinzug is the last Nullable Boolean in the list. It is not compared with the
            ' bank strings at 80 to 83 or with IDBankverbindung at 190, so it can be True while
            ' all of those are NULL.
            If (BankEinzug.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(BankEinzug.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Bankname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Bankname,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(BLZ,String)
            End If
            If (BankKonto Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(BankKonto,String)
            End If
            If (KontoInhaber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(KontoInhaber,String)
            End If
            ' FälligkeitsID is a Nullable Integer. Passing no value writes NULL; passing 0 writes
            ' 0, which the database sees as a real value rather than a missing one.
            If (FälligkeitsID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(FälligkeitsID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (InterneInfo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(InterneInfo,String)
            End If
            ' LagerBuchen has no null branch, because a plain Boolean cannot be Nothing. A caller
            ' therefore cannot write NULL to this column through this overload; False is the
            ' nearest it can send.
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(LagerBuchen,Boolean)
            If (B_Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(B_Suchname,String)
            End If
            If (WieBezahlt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(WieBezahlt.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            ' ArbeitAnfang and ArbeitEnde are bound separately and never compared. One can be NULL
            ' while the other is set, and an end earlier than the start is accepted unchanged.
            If (ArbeitAnfang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(ArbeitAnfang.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (ArbeitEnde.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(ArbeitEnde.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            ' The Mareon_ arguments start at index 91 and run to 101, mixing plain Booleans,
            ' Strings and Nullable Doubles. Others follow later, at 174 to 182, 191, 192 and 197,
            ' so the prefix does not mark a single contiguous range of indexes.
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Mareon_Auftrag,Boolean)
            If (Mareon_AuftragsTyp Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Mareon_AuftragsTyp,String)
            End If
            If (Mareon_RechnungsTyp Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Mareon_RechnungsTyp,String)
            End If
            If (Mareon_EPSchlüssel Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Mareon_EPSchlüssel,String)
            End If
            If (Mareon_JobNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Mareon_JobNummer,String)
            End If
            If (Mareon_InvoiceMareon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Mareon_InvoiceMareon,String)
            End If
            If (Mareon_InvoiceERP Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Mareon_InvoiceERP,String)
            End If
            ' Mareon_InvoiceAmount is a Double like GesamtBetrag at 142. The two are not compared
            ' or copied into each other here.
            If (Mareon_InvoiceAmount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Mareon_InvoiceAmount.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            ' Mareon_RechnungGesendet is a plain Boolean set directly, even though its neighbours
            ' in the Mareon_ group can be NULL. This column can only receive True or False.
            Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Mareon_RechnungGesendet,Boolean)
            If (Mareon_RechnungStatus Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Mareon_RechnungStatus,String)
            End If
            If (Mareon_Schätzkosten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Mareon_Schätzkosten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(ZuHändenDrucken,Boolean)
            ' Kupferpreis is a Nullable Double passed through as given. No rounding or unit
            ' handling is applied.
            If (Kupferpreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Kupferpreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            ' ProvisionsEmpfänger and ProvisionsSatz are bound independently. A rate can be stored
            ' with no recipient, or the reverse, since nothing here links the two.
            If (ProvisionsEmpfänger.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(ProvisionsEmpfänger.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (ProvisionsSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(ProvisionsSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            ' LfdNr_Termin at 106 and AktuelleTerminNr at 151 are both Strings and separate from
            ' Termin at 76. None of them is derived from the others in this method.
            If (LfdNr_Termin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(LfdNr_Termin,String)
            End If
            ' Indexes 107 to 117 hold the P_ group, with P_Suchname first, then KundenNummer,
            ' Gruppe, Anrede, Name1 to Name3, Strasse, PLZ, Ort and P_Telefon. P_Land is not in
            ' this run but at 134. This group has no Name4 argument.
            If (P_Suchname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(P_Suchname,String)
            End If
            If (P_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(P_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (P_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(P_Gruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (P_Anrede Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(P_Anrede,String)
            End If
            If (P_Name1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(P_Name1,String)
            End If
            If (P_Name2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(P_Name2,String)
            End If
            If (P_Name3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(P_Name3,String)
            End If
            If (P_Strasse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(P_Strasse,String)
            End If
            If (P_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(P_PLZ,String)
            End If
            If (P_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(P_Ort,String)
            End If
            If (P_Telefon Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(P_Telefon,String)
            End If
            ' The WB_ group has only two arguments, KundenNummer at 118 and Gruppe at 119, both
            ' Nullable Integer. It has no name or address lines.
            If (WB_KundenNummer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(WB_KundenNummer.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (WB_Gruppe.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(WB_Gruppe.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            ' The dates at 120 to 122 are independent of the flags LS_Gedruckt, AG_Gedruckt and
            ' RG_Gedruckt at 24 to 26, so a flag can be True while its date is NULL, or the
            ' reverse. The order is also reversed: the flags run LS, AG, RG, while the dates run
            ' RG, AG, LS.
            If (RG_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(RG_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (AG_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(AG_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (LS_GedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(LS_GedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (ProjektNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(ProjektNummer,String)
            End If
            If (Kommission Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Kommission,String)
            End If
            ' PDA_Status is a Nullable Short, and Datum_Abgleich at 126 is a separate Nullable
            ' Date. Neither is set from the other or from the current time here.
            If (PDA_Status.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(PDA_Status.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (Datum_Abgleich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Datum_Abgleich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            ' BilderDrucken is a plain Boolean written directly. Like the other non-Nullable
            ' flags, it has no way to send NULL.
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(BilderDrucken,Boolean)
            If (Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Handy,String)
            End If
            If (B_Handy Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(B_Handy,String)
            End If
            ' Leerzeilen is a Nullable Short. Passing 0 writes 0; passing no value writes NULL.
            If (Leerzeilen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Leerzeilen.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            End If
            ' AB_Gedruckt is a plain Boolean, unlike LS_Gedruckt, AG_Gedruckt and RG_Gedruckt,
            ' which are Nullable. This column can never be written as NULL from here.
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(AB_Gedruckt,Boolean)
            ' The three country fields sit together at 132 to 134 instead of inside their address
            ' groups. Land belongs with the unprefixed address at 5 to 13, B_Land with 44 to 52,
            ' and P_Land with 107 to 117.
            If (Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Land,String)
            End If
            If (B_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(B_Land,String)
            End If
            If (P_Land Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(P_Land,String)
            End If
            If (AuftragsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(AuftragsNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Para35aTextDrucken,Boolean)
            ' BearbeitungSperren is just one more value written to the row. This method neither
            ' reads it nor refuses the update when the stored or the new value is True.
            Me.Adapter.UpdateCommand.Parameters(137).Value = CType(BearbeitungSperren,Boolean)
            If (AuftragErhaltenAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(AuftragErhaltenAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            ' Three print pairs follow the same pattern: AuftragGedrucktAm and AuftragGedruckt at
            ' 139 and 140, GutschriftGedrucktAm and GutschriftGedruckt at 143 and 144,
            ' ArbeitsAuftragGedrucktAm and ArbeitsAuftragGedruckt at 147 and 148. Each date is
            ' Nullable and each flag is plain, and they are not kept consistent with each other
            ' here.
            If (AuftragGedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(AuftragGedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(AuftragGedruckt,Boolean)
            If (VertretenDurch Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(VertretenDurch,String)
            End If
            ' GesamtBetrag is stored as passed and is not computed from Rabatt, Skonto, MWST or
            ' any other argument. For example, passing 100.0 with Rabatt 10 still writes 100.0.
            If (GesamtBetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(GesamtBetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (GutschriftGedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(GutschriftGedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(GutschriftGedruckt,Boolean)
            ' VomMonteurFreigegeben and ZurVerrechnungFreigegeben are bound independently. Both
            ' may be True, both False, or either one alone; no ordering between them is enforced
            ' here.
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(VomMonteurFreigegeben,Boolean)
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(ZurVerrechnungFreigegeben,Boolean)
            If (ArbeitsAuftragGedrucktAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(ArbeitsAuftragGedrucktAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(ArbeitsAuftragGedruckt,Boolean)
            ' Lieferdatum and LeistungsDatum are separate Nullable Dates. Neither is set from the
            ' other or from RechnungsDatum at 21.
            If (Lieferdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Lieferdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            If (LeistungsDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(LeistungsDatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            If (AktuelleTerminNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(AktuelleTerminNr,String)
            End If
            ' Indexes 152 to 163 hold twelve Vor_ plain Booleans in a row, followed by
            ' Vor_Druckvorlage at 164 as a Nullable Integer. Vor_LeerzeilenImPaket at 169 and
            ' Vor_PosWahlfrei at 180 are outside this run.
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Vor_BestellNrUnter,Boolean)
            Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Vor_LangtextDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Vor_ÜberträgeDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Vor_MengenEinheitDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Vor_MengenEinheitExtraZeile,Boolean)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Vor_RabattTextDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Vor_VorgangsNrUnter,Boolean)
            Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Vor_VorDruckPositionieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Vor_LSMitPreise,Boolean)
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Vor_AbAdresseImmerDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Vor_ExterneBemerkungDrucken,Boolean)
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Vor_TeilRechnungMitMwst,Boolean)
            If (Vor_Druckvorlage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Vor_Druckvorlage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            End If
            ' Zeitspanne is a String, not a TimeSpan or a number. The text is stored as given,
            ' with no parsing.
            If (Zeitspanne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Zeitspanne,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(MobilErfasst,Boolean)
            ' ZuschlagMulti and ListeMulti are Nullable Doubles like KalkulationsMulti at 35. None
            ' of the three multipliers is applied to another value in this method; they are only
            ' stored.
            If (ZuschlagMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(ZuschlagMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = Global.System.DBNull.Value
            End If
            If (ListeMulti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(ListeMulti.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Vor_LeerzeilenImPaket,Boolean)
            ' Termin_Dauer is a Double and Termin_Art an Integer, both Nullable. Neither is
            ' derived from Termin, Zeit or Zeitspanne here.
            If (Termin_Dauer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Termin_Dauer.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            If (Termin_Art.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Termin_Art.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = Global.System.DBNull.Value
            End If
            ' ArbeitenAbgeschlossen and ArbeitenNochOffen are two independent plain Booleans. The
            ' combination True and True is accepted and written as is, since nothing here checks
            ' them against each other.
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(ArbeitenAbgeschlossen,Boolean)
            Me.Adapter.UpdateCommand.Parameters(173).Value = CType(ArbeitenNochOffen,Boolean)
            ' Mareon_RealJobNummer at 174 is a separate argument from Mareon_JobNummer at 95. Each
            ' is bound from its own value and neither is copied into the other.
            If (Mareon_RealJobNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Mareon_RealJobNummer,String)
            End If
            If (Mareon_Barcode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Mareon_Barcode,String)
            End If
            ' StundenberichtPDF is a String. It is written as text, and no file is opened or
            ' checked by this method.
            If (StundenberichtPDF Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(StundenberichtPDF,String)
            End If
            ' Mareon_estg35a is a Nullable Integer. It has no tie to Para35aTextDrucken at 136,
            ' which is a plain Boolean bound separately.
            If (Mareon_estg35a.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Mareon_estg35a.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Mareon_Mieterschaden,Boolean)
            Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Mareon_Versicherungsfall,Boolean)
            Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Vor_PosWahlfrei,Boolean)
            ' Mareon_RealSubUNR at 181 and Mareon_SubUNR at 182 are separate Strings, like the
            ' JobNummer pair. Mareon_UNR at 192 is a third, unrelated argument.
            If (Mareon_RealSubUNR Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(Mareon_RealSubUNR,String)
            End If
            If (Mareon_SubUNR Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Mareon_SubUNR,String)
            End If
            ' The long text fields from DurchgeführteArbeiten to AusstattungText are Strings with
            ' no length check here. A value too long for its column is left to the provider and
            ' the database to handle.
            If (DurchgeführteArbeiten Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(DurchgeführteArbeiten,String)
            End If
            If (HistorieText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(HistorieText,String)
            End If
            If (MesswerteText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(MesswerteText,String)
            End If
            If (AusstattungText Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(AusstattungText,String)
            End If
            If (Name4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(Name4,String)
            End If
            ' B_Name4 at 188 completes the B_ name lines started at 47 to 49. No P_Name4 argument
            ' exists, so the P_ group has only three name lines.
            If (B_Name4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(188).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(B_Name4,String)
            End If
            ' SammelRgNr is an ordinary nullable String. Nothing here links it to RechnungNummer
            ' at index 2.
            If (SammelRgNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(SammelRgNr,String)
            End If
            ' IDBankverbindung is a Nullable Integer separate from the bank text fields at 80 to
            ' 83. A caller can set both, either or neither, since this method keeps no rule
            ' between them.
            If (IDBankverbindung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(IDBankverbindung.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(190).Value = Global.System.DBNull.Value
            End If
            If (Mareon_PN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(191).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(191).Value = CType(Mareon_PN,String)
            End If
            If (Mareon_UNR Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(192).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Mareon_UNR,String)
            End If
            ' Erinnern is a plain Boolean and ErinnerungAm a Nullable Date. They are independent,
            ' so a reminder flag of True with a NULL date is written without complaint.
            Me.Adapter.UpdateCommand.Parameters(193).Value = CType(Erinnern,Boolean)
            If (ErinnerungAm.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(ErinnerungAm.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(194).Value = Global.System.DBNull.Value
            End If
            ' SkontoZielZuMonatsEnde and ZahlzielZuMonatsEnde are stored as flags only. No date
            ' arithmetic is done with SkontoZiel or ZahlungZiel at 37 and 38.
            Me.Adapter.UpdateCommand.Parameters(195).Value = CType(SkontoZielZuMonatsEnde,Boolean)
            Me.Adapter.UpdateCommand.Parameters(196).Value = CType(ZahlzielZuMonatsEnde,Boolean)
            ' Mareon_IsPDFVorhanden is a plain Boolean. It is not checked against
            ' StundenberichtPDF or any file, only written.
            Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Mareon_IsPDFVorhanden,Boolean)
            ' OZMASKE and StartOZ are Strings and OZSchrittweite a Nullable Short. StartOZ is not
            ' checked against OZMASKE here, so a caller must pass values that fit together.
            If (OZMASKE Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(198).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(OZMASKE,String)
            End If
            If (StartOZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(199).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(StartOZ,String)
            End If
            If (OZSchrittweite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(OZSchrittweite.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(200).Value = Global.System.DBNull.Value
            End If
            ' AW_Taktung at 201 is the last new-value argument. Indexes 202 and 203 belong to the
            ' two Original_ arguments that follow.
            If (AW_Taktung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(AW_Taktung.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(201).Value = Global.System.DBNull.Value
            End If
            ' Original_Nummer is separate from Nummer at index 0, so the new and the earlier
            ' Nummer can differ; passing the same string for both leaves the column's value
            ' unchanged. The check runs only after indexes 0 to 201 have been overwritten, so a
            ' Nothing here throws but leaves the command holding this call's new values.
            If (Original_Nummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Nummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_Nummer,String)
            End If
            ' Only a Nothing array is rejected; its length and contents are not inspected. The
            ' same array reference the caller passed is what the parameter receives.
            If (Original_Zeitmarke Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Zeitmarke")
            Else
                Me.Adapter.UpdateCommand.Parameters(203).Value = CType(Original_Zeitmarke,Byte())
            End If
            ' The state is captured before anything is opened, so the Finally block can restore
            ' what the caller had. A connection that was open before the call stays open, which
            ' lets a caller run several commands on one open connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            ' ConnectionState is a flags enumeration, so the Open bit is tested with And rather
            ' than with equality. A combined state such as Open Or Executing still counts as open,
            ' and no second Open call is made on a connection that is already open.
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' The connection is opened only after every parameter is bound. An
                ' ArgumentNullException from the checks above therefore never opens a connection
                ' or leaves one open.
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery runs the command once with the bound values. For example, it
                ' yields 1 when one row was updated and 0 when none was. A database error surfaces
                ' as an exception that reaches the caller after the Finally block has run.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Only the Closed state is restored. Finally runs on success and on failure alike,
                ' so a connection this method opened is closed again even when the update throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
