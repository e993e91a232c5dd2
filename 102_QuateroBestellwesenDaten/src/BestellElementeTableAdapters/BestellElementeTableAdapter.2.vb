' Writes one row of a table back to the database by filling a single prepared update command and
' running it. The Update function copies 52 new column values into the command's leading parameter
' slots, then the values the row had when it was read, and finally an ID, all by fixed position.
' Nullable inputs become DBNull, and every nullable original value also gets a 0/1 companion flag.
' The command's connection is opened only when needed and closed again only if it was closed on
' entry, so a caller that opened the connection keeps control of it.
Namespace BestellElementeTableAdapters

    Partial Public Class BestellElementeTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Update takes every column's new value, then the row's original values, then an ID, and
        ''' returns the count ExecuteNonQuery reports. Slots are addressed only by index, so
        ''' argument order, slot index and the command's parameter collection must stay aligned:
        ''' adding a column means shifting every later index. DataObjectMethodAttribute with True
        ''' marks it as the default update method for data-binding designers, and
        ''' DebuggerNonUserCode makes the debugger step over it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer, ByVal MatchCode As String, ByVal ArtikelNummer As String, ByVal HKZ As String, ByVal Bezeichnung As String, ByVal BestellNummer As String, ByVal Text1 As String, ByVal Text2 As String, ByVal Text3 As String, ByVal Langtext As String, ByVal Ek As Global.System.Nullable(Of Double), ByVal Vk1 As Global.System.Nullable(Of Double), ByVal Vk2 As Global.System.Nullable(Of Double), ByVal Multi As Global.System.Nullable(Of Double), ByVal Rabatt As Global.System.Nullable(Of Double), ByVal Stueck As Global.System.Nullable(Of Double), ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal Kennziffer As String, ByVal VonPos As Global.System.Nullable(Of Integer), ByVal BisPos As Global.System.Nullable(Of Integer), ByVal Paket As String, ByVal Kopieren As Boolean, ByVal Gedruckt As Boolean, ByVal Verarbeitet As Boolean, ByVal Mwst As String, ByVal Ware_Gekommen As Boolean, ByVal MengenEinheit As String, ByVal LieferMenge As Global.System.Nullable(Of Double), ByVal LieferDatum As Global.System.Nullable(Of Double), ByVal PreisPer As Global.System.Nullable(Of Short), ByVal Stueck_Bestellt As Global.System.Nullable(Of Double), ByVal Bestellen As Boolean, ByVal ArtikelIdent As Global.System.Nullable(Of Integer), ByVal Geliefert As Global.System.Nullable(Of Boolean), ByVal AlternativeArtikelNr As String, ByVal Bestellt As Boolean, ByVal PosAusProjekt As String, ByVal PositionsNummer As String, ByVal Rabatt_2 As Global.System.Nullable(Of Double), ByVal Rabatt_3 As Global.System.Nullable(Of Double), ByVal Artikel_Ek As Global.System.Nullable(Of Double), ByVal Langtext_Drucken As Boolean, ByVal TeuerungsZuschlag As Global.System.Nullable(Of Double), ByVal LagerMenge As Global.System.Nullable(Of Double), ByVal LagerGebucht As Boolean, ByVal Reklamiert As Boolean, ByVal GH_Lieferdatum As Global.System.Nullable(Of Date), ByVal GH_AuftragNummer As String, ByVal GH_LieferungEintragen As Boolean, ByVal UPosLfdZaehler As Global.System.Nullable(Of Integer), ByVal MWSTSatz As Global.System.Nullable(Of Double), ByVal Original_KopfNummer As String, ByVal Original_LaufendeNummer As Integer, ByVal Original_MatchCode As String, ByVal Original_ArtikelNummer As String, ByVal Original_HKZ As String, ByVal Original_BestellNummer As String, ByVal Original_Text1 As String, ByVal Original_Text2 As String, ByVal Original_Text3 As String, ByVal Original_Ek As Global.System.Nullable(Of Double), ByVal Original_Vk1 As Global.System.Nullable(Of Double), ByVal Original_Vk2 As Global.System.Nullable(Of Double), ByVal Original_Multi As Global.System.Nullable(Of Double), ByVal Original_Rabatt As Global.System.Nullable(Of Double), ByVal Original_Stueck As Global.System.Nullable(Of Double), ByVal Original_LohnMinuten As Global.System.Nullable(Of Double), ByVal Original_Kennziffer As String, ByVal Original_VonPos As Global.System.Nullable(Of Integer), ByVal Original_BisPos As Global.System.Nullable(Of Integer), ByVal Original_Paket As String, ByVal Original_Kopieren As Boolean, ByVal Original_Gedruckt As Boolean, ByVal Original_Verarbeitet As Boolean, ByVal Original_Mwst As String, ByVal Original_Ware_Gekommen As Boolean, ByVal Original_MengenEinheit As String, ByVal Original_LieferMenge As Global.System.Nullable(Of Double), ByVal Original_LieferDatum As Global.System.Nullable(Of Double), ByVal Original_PreisPer As Global.System.Nullable(Of Short), ByVal Original_Stueck_Bestellt As Global.System.Nullable(Of Double), ByVal Original_Bestellen As Boolean, ByVal Original_ArtikelIdent As Global.System.Nullable(Of Integer), ByVal Original_Geliefert As Global.System.Nullable(Of Boolean), ByVal Original_AlternativeArtikelNr As String, ByVal Original_Bestellt As Boolean, ByVal Original_PosAusProjekt As String, ByVal Original_PositionsNummer As String, ByVal Original_Rabatt_2 As Global.System.Nullable(Of Double), ByVal Original_Rabatt_3 As Global.System.Nullable(Of Double), ByVal Original_Artikel_Ek As Global.System.Nullable(Of Double), ByVal Original_Langtext_Drucken As Boolean, ByVal Original_TeuerungsZuschlag As Global.System.Nullable(Of Double), ByVal Original_LagerMenge As Global.System.Nullable(Of Double), ByVal Original_LagerGebucht As Boolean, ByVal Original_ID As Integer, ByVal Original_Reklamiert As Boolean, ByVal Original_GH_Lieferdatum As Global.System.Nullable(Of Date), ByVal Original_GH_AuftragNummer As String, ByVal Original_GH_LieferungEintragen As Boolean, ByVal Original_UPosLfdZaehler As Global.System.Nullable(Of Integer), ByVal Original_MWSTSatz As Global.System.Nullable(Of Double), ByVal ID As Integer) As Integer
            ' KopfNummer is the one new string that may not be Nothing. Passing Nothing throws
            ' ArgumentNullException before any slot is written, so the command still holds
            ' whatever values a previous call left in it.
            If (KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("KopfNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KopfNummer,String)
            End If
            ' LaufendeNummer is a plain Integer, so it always carries a value and can never become
            ' DBNull; the same holds for every non-nullable Boolean further down.
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(LaufendeNummer,Integer)
            ' Every optional string follows one rule: Nothing becomes DBNull.Value and any other
            ' string is sent as given. MatchCode = Nothing puts DBNull into slot 2, MatchCode =
            ' "A1" puts "A1" there.
            If (MatchCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(MatchCode,String)
            End If
            ' In the new-value block the slot number equals the argument's position counted from
            ' 0: KopfNummer is 0, LaufendeNummer 1, MatchCode 2, ArtikelNummer 3, and so on up to
            ' MWSTSatz at 51.
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ArtikelNummer,String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(HKZ,String)
            End If
            ' Bezeichnung, like Langtext at slot 10, appears only among the new values; the
            ' original-value section has no slot for either, so their earlier contents are never
            ' passed to the command.
            If (Bezeichnung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Bezeichnung,String)
            End If
            ' BestellNummer and the three Text values keep the same Nothing-to-DBNull rule; the
            ' method never trims, shortens or validates text, so any length limit is left to the
            ' command and the database.
            If (BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(BestellNummer,String)
            End If
            If (Text1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Text1,String)
            End If
            If (Text2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Text2,String)
            End If
            If (Text3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Text3,String)
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Langtext,String)
            End If
            ' Nullable numbers are tested with HasValue instead of a Nothing check. Ek = 12.5 puts
            ' 12.5 into slot 11, while an Ek without a value puts DBNull.Value there, so the
            ' column becomes NULL rather than 0.
            If (Ek.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Ek.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Vk1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Vk1.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Vk2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Vk2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            ' Multi, Rabatt and the other Double values are passed exactly as received, with no
            ' rounding, range or sign check, so a Rabatt of -5 reaches slot 15 unchanged.
            If (Multi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Multi.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Stueck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Stueck.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            ' A LohnMinuten of 0 is a real value and is sent as 0 to slot 17; only a Nullable
            ' without a value sends NULL.
            If (LohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(LohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Kennziffer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Kennziffer,String)
            End If
            ' VonPos and BisPos are written independently and never compared, so VonPos = 9 with
            ' BisPos = 3 is passed through unchanged.
            If (VonPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(VonPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (BisPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(BisPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            ' Paket at slot 21 is the last optional string before three plain Booleans, which fill
            ' slots 22 to 24 with no null check.
            If (Paket Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Paket,String)
            End If
            ' Kopieren, Gedruckt and Verarbeitet are non-nullable, so False is always sent as a
            ' value and these slots can never carry NULL.
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Kopieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Verarbeitet,Boolean)
            If (Mwst Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Mwst,String)
            End If
            ' Ware_Gekommen is always written, like every non-nullable Boolean, so calling Update
            ' with a default False replaces a stored True.
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Ware_Gekommen,Boolean)
            If (MengenEinheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(MengenEinheit,String)
            End If
            ' LieferMenge and Stueck_Bestellt are independent Doubles; nothing here relates them
            ' to Stueck, so Stueck = 10 with LieferMenge = 12 is passed through as given.
            If (LieferMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(LieferMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            ' LieferDatum arrives as a Nullable Double, not a Date, and is sent to slot 29 as that
            ' number; GH_Lieferdatum at slot 47 is the only value sent as a Date.
            If (LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(LieferDatum.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            ' The Short argument type fixes PreisPer's range at -32768 to 32767 before the method
            ' runs, so no range check is needed here.
            If (PreisPer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(PreisPer.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Stueck_Bestellt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Stueck_Bestellt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Bestellen,Boolean)
            ' Every column is rewritten on each call, so a caller must pass the current value of
            ' each column it does not mean to change; passing no value for ArtikelIdent clears
            ' slot 33 to NULL.
            If (ArtikelIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            ' Geliefert is the only nullable Boolean among the new values; unlike Bestellen or
            ' Bestellt it can be sent as DBNull.Value.
            If (Geliefert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Geliefert.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(AlternativeArtikelNr,String)
            End If
            ' Bestellt at slot 36 and Bestellen at slot 32 are separate non-nullable Booleans and
            ' are written independently of each other.
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Bestellt,Boolean)
            If (PosAusProjekt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(PosAusProjekt,String)
            End If
            If (PositionsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(PositionsNummer,String)
            End If
            ' Rabatt_2 and Rabatt_3 at slots 39 and 40 follow the same null rule as Rabatt at slot
            ' 15; the three values are not combined here.
            If (Rabatt_2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Rabatt_2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Rabatt_3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Rabatt_3.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            ' Artikel_Ek at slot 41 is a separate Double from Ek at slot 11; both are written as
            ' given, without being compared.
            If (Artikel_Ek.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Artikel_Ek.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            ' Langtext_Drucken is a plain Boolean written even when Langtext is Nothing, so True
            ' here with a NULL Langtext passes without error.
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Langtext_Drucken,Boolean)
            If (TeuerungsZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(TeuerungsZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            ' LagerMenge at slot 44 and LagerGebucht at slot 45 are set separately; this method
            ' does not tie one to the other.
            If (LagerMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(LagerMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(LagerGebucht,Boolean)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Reklamiert,Boolean)
            ' A GH_Lieferdatum without a value clears the column to NULL; a known date is sent as
            ' a Date, not as a number.
            If (GH_Lieferdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(GH_Lieferdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            ' GH_AuftragNummer at slot 48 follows the string rule, while GH_LieferungEintragen at
            ' slot 49 is always written as a Boolean.
            If (GH_AuftragNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(GH_AuftragNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(GH_LieferungEintragen,Boolean)
            ' UPosLfdZaehler is a nullable Integer at slot 50: a count of 3 is sent as 3, no value
            ' as NULL.
            If (UPosLfdZaehler.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(UPosLfdZaehler.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            ' MWSTSatz at slot 51 is the last new value; from slot 52 on every slot describes the
            ' row as it was originally read, plus the ID at the very end.
            If (MWSTSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(MWSTSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            ' Original_KopfNummer is required like KopfNummer. When it is Nothing the exception
            ' comes after slots 0 to 51 are filled but before the command runs, so the database is
            ' unchanged.
            If (Original_KopfNummer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_KopfNummer")
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_KopfNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_LaufendeNummer,Integer)
            ' Each nullable original uses two slots, a flag and then a value. Original_MatchCode =
            ' Nothing puts 1 in slot 54 and DBNull in slot 55; "A1" puts 0 in slot 54 and "A1" in
            ' slot 55. The flag is needed because in SQL any comparison with NULL is never true,
            ' so a value slot alone could not express that the column was NULL.
            If (Original_MatchCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_MatchCode,String)
            End If
            ' Original_ArtikelNummer uses 56 for the flag and 57 for the value, two slots after
            ' the MatchCode pair; from 54 to 89 every flag is at an even index and every value at
            ' the odd one after it.
            If (Original_ArtikelNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_ArtikelNummer,String)
            End If
            If (Original_HKZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_HKZ,String)
            End If
            If (Original_BestellNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_BestellNummer,String)
            End If
            ' The Original_BestellNummer pair at 60/61 is directly followed by Original_Text1 at
            ' 62/63, then Text2 at 64/65 and Text3 at 66/67.
            If (Original_Text1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_Text1,String)
            End If
            If (Original_Text2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Text2,String)
            End If
            If (Original_Text3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_Text3,String)
            End If
            ' For nullable numbers the branches appear in the other order but give the same
            ' pairing as for strings: Original_Ek = 12.5 sets slot 68 to 0 and slot 69 to 12.5, no
            ' value sets 68 to 1 and 69 to DBNull.
            If (Original_Ek.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_Ek.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_Vk1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_Vk1.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            ' Both slots of a pair are written on every path, so a value left from a previous call
            ' never remains in slot 73 when Original_Vk2 has no value.
            If (Original_Vk2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Vk2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_Multi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Multi.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            ' A stored 0 is still a value: Original_Rabatt = 0 gives flag 0 at slot 76 and 0 at
            ' slot 77, not flag 1.
            If (Original_Rabatt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Rabatt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_Stueck.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Stueck.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (Original_LohnMinuten.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_LohnMinuten.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            ' Original_Kennziffer is a string between numeric pairs and uses the string test,
            ' Nothing giving flag 1 at slot 82.
            If (Original_Kennziffer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Kennziffer,String)
            End If
            ' Original_VonPos and Original_BisPos take 84/85 and 86/87 as Integers; a VonPos of 0
            ' is a real value and gets flag 0.
            If (Original_VonPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_VonPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (Original_BisPos.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_BisPos.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_Paket Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Paket,String)
            End If
            ' Non-nullable original Booleans occupy a single slot with no flag, so after slots 90
            ' to 92 the even-flag, odd-value rule of 54 to 89 is shifted: the next pair is 93/94.
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_Kopieren,Boolean)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_Gedruckt,Boolean)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_Verarbeitet,Boolean)
            ' Original_Mwst is passed as a string at 93/94, separately from Original_MWSTSatz, a
            ' Double pair at 139/140.
            If (Original_Mwst Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_Mwst,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Ware_Gekommen,Boolean)
            ' Original_MengenEinheit uses 96/97, right after the single Original_Ware_Gekommen
            ' slot at 95.
            If (Original_MengenEinheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_MengenEinheit,String)
            End If
            If (Original_LieferMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_LieferMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            ' No value for Original_LieferDatum gives flag 1 at slot 100 and DBNull at slot 101; a
            ' value is sent as a Double like the new LieferDatum.
            If (Original_LieferDatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_LieferDatum.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            ' Original_PreisPer keeps its Short type in slot 103, matching the new PreisPer at
            ' slot 30.
            If (Original_PreisPer.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_PreisPer.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            End If
            ' Original_Stueck_Bestellt uses 104/105; the following Original_Bestellen takes only
            ' slot 106, so the next pair starts at 107.
            If (Original_Stueck_Bestellt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Stueck_Bestellt.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_Bestellen,Boolean)
            If (Original_ArtikelIdent.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_ArtikelIdent.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            ' Original_Geliefert is the only original Boolean with a flag, because it is the only
            ' nullable one: Nothing yields 1 at slot 109 and DBNull at 110.
            If (Original_Geliefert.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_Geliefert.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            ' Original_AlternativeArtikelNr uses 111/112 and is followed by the single
            ' Original_Bestellt slot 113.
            If (Original_AlternativeArtikelNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_AlternativeArtikelNr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_Bestellt,Boolean)
            ' Original_PosAusProjekt at 114/115 and Original_PositionsNummer at 116/117 are
            ' consecutive string pairs with the same Nothing test.
            If (Original_PosAusProjekt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_PosAusProjekt,String)
            End If
            If (Original_PositionsNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_PositionsNummer,String)
            End If
            ' Original_Rabatt_2 and Original_Rabatt_3 fill 118/119 and 120/121, in the same order
            ' as their new values at 39 and 40.
            If (Original_Rabatt_2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_Rabatt_2.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (Original_Rabatt_3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_Rabatt_3.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_Artikel_Ek.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_Artikel_Ek.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            ' Original_Langtext_Drucken takes the single slot 124 even though Langtext itself has
            ' no original slot.
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_Langtext_Drucken,Boolean)
            If (Original_TeuerungsZuschlag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_TeuerungsZuschlag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            ' Original_LagerMenge at 127/128 is followed by three single slots:
            ' Original_LagerGebucht at 129, Original_ID at 130 and Original_Reklamiert at 131.
            If (Original_LagerMenge.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_LagerMenge.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_LagerGebucht,Boolean)
            ' Original_ID sits at slot 130 because the slot order follows the argument list, where
            ' it comes between Original_LagerGebucht and Original_Reklamiert; as a plain Integer
            ' it always carries a value and never gets a flag.
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_ID,Integer)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_Reklamiert,Boolean)
            ' Original_GH_Lieferdatum follows the flag pattern with a Date value: a known date
            ' gives 0 at slot 132 and the date at slot 133.
            If (Original_GH_Lieferdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_GH_Lieferdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            End If
            ' Original_GH_AuftragNummer uses 134/135; Original_GH_LieferungEintragen then takes
            ' the single slot 136.
            If (Original_GH_AuftragNummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_GH_AuftragNummer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_GH_LieferungEintragen,Boolean)
            ' Original_UPosLfdZaehler uses 137/138 as an Integer pair, no value giving flag 1 and
            ' DBNull.
            If (Original_UPosLfdZaehler.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_UPosLfdZaehler.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            ' Original_MWSTSatz fills the last pair at 139/140; every index used up to 141 must
            ' exist in the command's parameter collection, or the assignment throws before the
            ' command runs.
            If (Original_MWSTSatz.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_MWSTSatz.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            End If
            ' ID fills the final slot, separately from Original_ID at slot 130; the two arguments
            ' need not be equal, and the method passes both through as given.
            Me.Adapter.UpdateCommand.Parameters(141).Value = CType(ID,Integer)
            ' The state is saved before anything changes so the Finally block can restore it: a
            ' connection Closed on entry is closed again afterwards, one the caller opened stays
            ' open.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            ' ConnectionState is a flag enumeration, so the test masks with And and checks only
            ' the Open bit; any state containing that bit is treated as open and not reopened.
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' ExecuteNonQuery returns the number of rows the command affected. The count is
                ' handed back without a check, so a result of 0 raises no error here and has to be
                ' detected by the caller.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' The Finally block runs whether ExecuteNonQuery succeeds or throws, so a
                ' connection opened by this method is closed even on a database error, while the
                ' exception still propagates to the caller.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
End Namespace
