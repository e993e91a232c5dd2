Option Strict Off
Option Explicit On

Namespace tblTMPAuftrag_Positionen_CFGExportTableAdapters

    Partial Public Class TMPAuftrag_Positionen_CFGExportTableAdapter
        Inherits Global.System.ComponentModel.Component

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overloads Overridable Function Insert(ByVal ProgID As String, ByVal AuftragNr As String, ByVal LfdZaehler As Global.System.Nullable(Of Integer), ByVal LfdNummer As String, ByVal UB As String, ByVal AUSNR As String, ByVal ZZ3 As String, ByVal ZZ4 As String, ByVal MENGE As Global.System.Nullable(Of Double), ByVal EINHEIT As String, ByVal EP As Global.System.Nullable(Of Double), ByVal ZEITANS As String, ByVal EPANTEL1 As Global.System.Nullable(Of Double), ByVal EPANTEL2 As Global.System.Nullable(Of Double), ByVal EPANTEL3 As Global.System.Nullable(Of Double), ByVal EPANTEL4 As Global.System.Nullable(Of Double), ByVal EPANTEL5 As Global.System.Nullable(Of Double), ByVal EPANTEL6 As Global.System.Nullable(Of Double), ByVal GP As Global.System.Nullable(Of Double), ByVal Kurz1 As String, ByVal Kurz2 As String, ByVal Kurz3 As String, ByVal Kurz4 As String, ByVal Kurz5 As String, ByVal Kurz6 As String, ByVal Kurz7 As String, ByVal Kurz8 As String, ByVal Kurz9 As String, ByVal POSART1 As String, ByVal POSART2 As String, ByVal Gruppe As String, ByVal LVGRART As String, ByVal KENNWORT As String, ByVal AUFABDM As Global.System.Nullable(Of Double), ByVal PAUSCH As Global.System.Nullable(Of Double), ByVal Posi As String, ByVal STLNR As String, ByVal VN As String, ByVal KNR1 As String, ByVal KNR2 As String, ByVal KNR3 As String, ByVal KNR4 As String, ByVal KNR5 As String, ByVal KNR6 As String, ByVal KNR7 As String, ByVal KNR8 As String, ByVal KNR9 As String, ByVal POSTYP As String, ByVal POSSTAT As String, ByVal EPAUFGL As Global.System.Nullable(Of Boolean), ByVal ZUSCHLAG As String, ByVal WIEVOR As String, ByVal KZFRMENG As String, ByVal MA As Global.System.Nullable(Of Boolean), ByVal NACHTRKZ As String, ByVal TA As String, ByVal TB As String, ByVal TEXTSYST As String, ByVal AUFABFAK As Global.System.Nullable(Of Double), ByVal AuftragsBearbeitungFelder As String, ByVal HKZ As String, ByVal LohnMinuten As Global.System.Nullable(Of Double), ByVal PreisProLohnMinute As Global.System.Nullable(Of Double), ByVal PreisProStdDurchschnitt As Global.System.Nullable(Of Double), ByVal Gemeinkosten As Global.System.Nullable(Of Double), ByVal LohngebKosten As Global.System.Nullable(Of Double), ByVal ArtikelNummer As String, ByVal BestellNummer As String, ByVal MATCHCODE As String, ByVal Suchwort As String, ByVal MengeAufmass As Global.System.Nullable(Of Double), ByVal VonAufmassBlätter As Global.System.Nullable(Of Boolean), ByVal MengeLieferschein As Global.System.Nullable(Of Double), ByVal VonLieferschein As Global.System.Nullable(Of Boolean), ByVal DataNorm As String, ByVal Multi As Global.System.Nullable(Of Double), ByVal StundenBetrag As Global.System.Nullable(Of Double), ByVal StundenAnzahl As Global.System.Nullable(Of Double), ByVal ProzentZuAbschlag As Global.System.Nullable(Of Double), ByVal Langtext As String, ByVal ArtikelAuswahl As Global.System.Nullable(Of Short), ByVal ZeilenTyp As Global.System.Nullable(Of Short), ByVal VonLfdNr As String, ByVal BisLfdNr As String, ByVal PaketPreis As Global.System.Nullable(Of Double), ByVal PaketPreisMat As Global.System.Nullable(Of Double), ByVal PaketPreisLohn As Global.System.Nullable(Of Double), ByVal PaketMenge As Global.System.Nullable(Of Double), ByVal ZuschlagAufLohnMatBeides As Global.System.Nullable(Of Short), ByVal PreisInfoArt As String, ByVal PreisInfoPreis As Global.System.Nullable(Of Double), ByVal VonLfdZaehler As Global.System.Nullable(Of Integer), ByVal BisLfdZaehler As Global.System.Nullable(Of Integer), ByVal Kennung As Global.System.Nullable(Of Short), ByVal ZuschlagNormAltEvtlKennung As Global.System.Nullable(Of Short), ByVal KennungString As String, ByVal KURZAN As String, ByVal OZ28 As String, ByVal GaebEP As Global.System.Nullable(Of Double), ByVal GaebGB As Global.System.Nullable(Of Double), ByVal Zu_Material As Global.System.Nullable(Of Double), ByVal Zu_Lohn As Global.System.Nullable(Of Double), ByVal OZ As String, ByVal RechnungNummer As String, ByVal Zu_Fremd As Global.System.Nullable(Of Double), ByVal ZuschlagGruppe As String, ByVal AuslösungProStd As Global.System.Nullable(Of Double), ByVal KalkIstOK As Global.System.Nullable(Of Boolean), ByVal Ausblenden As Global.System.Nullable(Of Boolean), ByVal ChildsClosed As Global.System.Nullable(Of Boolean), ByVal ZugangLagerGebucht As String, ByVal AbgangLagerGebucht As String, ByVal GAEB_FrMenge As Global.System.Nullable(Of Boolean), ByVal HatUnterPos As Global.System.Nullable(Of Boolean), ByVal LohnMinutenEigen As Global.System.Nullable(Of Double), ByVal LohnMinutenFremd As Global.System.Nullable(Of Double), ByVal MinutenWahl As String, ByVal Zu_Lohn_EK As Global.System.Nullable(Of Double), ByVal Zu_Material_EK As Global.System.Nullable(Of Double), ByVal Zu_Fremd_EK As Global.System.Nullable(Of Double), ByVal LfdNrTmp As Global.System.Nullable(Of Integer), ByVal TmpFormatZahl As Global.System.Nullable(Of Integer), ByVal LieferMontierenText As String, ByVal Para35Anteil As Global.System.Nullable(Of Double), ByVal KalkManuellNichtOk As Global.System.Nullable(Of Byte), ByVal BruttoPreis As Global.System.Nullable(Of Double), ByVal MWSTID As Byte) As Integer
            If (ProgID Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProgID")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProgID, String)
            End If
            If (AuftragNr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("AuftragNr")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(AuftragNr, String)
            End If
            If (LfdZaehler.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(LfdZaehler.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (LfdNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(LfdNummer, String)
            End If
            If (UB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(UB, String)
            End If
            If (AUSNR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(AUSNR, String)
            End If
            If (ZZ3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(ZZ3, String)
            End If
            If (ZZ4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(ZZ4, String)
            End If
            If (MENGE.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(MENGE.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (EINHEIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(EINHEIT, String)
            End If
            If (EP.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(EP.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (ZEITANS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(ZEITANS, String)
            End If
            If (EPANTEL1.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(EPANTEL1.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (EPANTEL2.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(EPANTEL2.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (EPANTEL3.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(EPANTEL3.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (EPANTEL4.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(EPANTEL4.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (EPANTEL5.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(EPANTEL5.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (EPANTEL6.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(EPANTEL6.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (GP.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(GP.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Kurz1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Kurz1, String)
            End If
            If (Kurz2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Kurz2, String)
            End If
            If (Kurz3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Kurz3, String)
            End If
            If (Kurz4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Kurz4, String)
            End If
            If (Kurz5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Kurz5, String)
            End If
            If (Kurz6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Kurz6, String)
            End If
            If (Kurz7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Kurz7, String)
            End If
            If (Kurz8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Kurz8, String)
            End If
            If (Kurz9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Kurz9, String)
            End If
            If (POSART1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(POSART1, String)
            End If
            If (POSART2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(POSART2, String)
            End If
            If (Gruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Gruppe, String)
            End If
            If (LVGRART Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(LVGRART, String)
            End If
            If (KENNWORT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(KENNWORT, String)
            End If
            If (AUFABDM.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(AUFABDM.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (PAUSCH.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(PAUSCH.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Posi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Posi, String)
            End If
            If (STLNR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(STLNR, String)
            End If
            If (VN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(VN, String)
            End If
            If (KNR1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(KNR1, String)
            End If
            If (KNR2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(KNR2, String)
            End If
            If (KNR3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(KNR3, String)
            End If
            If (KNR4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(KNR4, String)
            End If
            If (KNR5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(KNR5, String)
            End If
            If (KNR6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(KNR6, String)
            End If
            If (KNR7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(KNR7, String)
            End If
            If (KNR8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(KNR8, String)
            End If
            If (KNR9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(KNR9, String)
            End If
            If (POSTYP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(POSTYP, String)
            End If
            If (POSSTAT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(POSSTAT, String)
            End If
            If (EPAUFGL.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(EPAUFGL.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (ZUSCHLAG Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(ZUSCHLAG, String)
            End If
            If (WIEVOR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(WIEVOR, String)
            End If
            If (KZFRMENG Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(KZFRMENG, String)
            End If
            If (MA.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(MA.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (NACHTRKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(NACHTRKZ, String)
            End If
            If (TA Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(TA, String)
            End If
            If (TB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(TB, String)
            End If
            If (TEXTSYST Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(TEXTSYST, String)
            End If
            If (AUFABFAK.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(AUFABFAK.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (AuftragsBearbeitungFelder Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(AuftragsBearbeitungFelder, String)
            End If
            If (HKZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(HKZ, String)
            End If
            If (LohnMinuten.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(LohnMinuten.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (PreisProLohnMinute.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(PreisProLohnMinute.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (PreisProStdDurchschnitt.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(PreisProStdDurchschnitt.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Gemeinkosten.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(Gemeinkosten.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (LohngebKosten.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(LohngebKosten.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (ArtikelNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(ArtikelNummer, String)
            End If
            If (BestellNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(BestellNummer, String)
            End If
            If (MATCHCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(MATCHCODE, String)
            End If
            If (Suchwort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(Suchwort, String)
            End If
            If (MengeAufmass.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(MengeAufmass.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (VonAufmassBlätter.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(VonAufmassBlätter.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (MengeLieferschein.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(MengeLieferschein.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (VonLieferschein.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(VonLieferschein.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (DataNorm Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(DataNorm, String)
            End If
            If (Multi.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(Multi.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (StundenBetrag.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(StundenBetrag.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (StundenAnzahl.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(StundenAnzahl.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (ProzentZuAbschlag.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(ProzentZuAbschlag.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Langtext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(Langtext, String)
            End If
            If (ArtikelAuswahl.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(ArtikelAuswahl.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (ZeilenTyp.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(ZeilenTyp.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (VonLfdNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(VonLfdNr, String)
            End If
            If (BisLfdNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(BisLfdNr, String)
            End If
            If (PaketPreis.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(PaketPreis.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (PaketPreisMat.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(PaketPreisMat.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (PaketPreisLohn.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(PaketPreisLohn.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (PaketMenge.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(PaketMenge.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagAufLohnMatBeides.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(ZuschlagAufLohnMatBeides.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (PreisInfoArt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(PreisInfoArt, String)
            End If
            If (PreisInfoPreis.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(90).Value = CType(PreisInfoPreis.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            If (VonLfdZaehler.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(91).Value = CType(VonLfdZaehler.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (BisLfdZaehler.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(92).Value = CType(BisLfdZaehler.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            If (Kennung.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(93).Value = CType(Kennung.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagNormAltEvtlKennung.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(94).Value = CType(ZuschlagNormAltEvtlKennung.Value, Short)
            Else
                Me.Adapter.InsertCommand.Parameters(94).Value = Global.System.DBNull.Value
            End If
            If (KennungString Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(95).Value = CType(KennungString, String)
            End If
            If (KURZAN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(96).Value = CType(KURZAN, String)
            End If
            If (OZ28 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(97).Value = CType(OZ28, String)
            End If
            If (GaebEP.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(98).Value = CType(GaebEP.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (GaebGB.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(99).Value = CType(GaebGB.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(99).Value = Global.System.DBNull.Value
            End If
            If (Zu_Material.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(100).Value = CType(Zu_Material.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Zu_Lohn.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(101).Value = CType(Zu_Lohn.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(101).Value = Global.System.DBNull.Value
            End If
            If (OZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(102).Value = CType(OZ, String)
            End If
            If (RechnungNummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(103).Value = CType(RechnungNummer, String)
            End If
            If (Zu_Fremd.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(104).Value = CType(Zu_Fremd.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (ZuschlagGruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(105).Value = CType(ZuschlagGruppe, String)
            End If
            If (AuslösungProStd.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(106).Value = CType(AuslösungProStd.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(106).Value = Global.System.DBNull.Value
            End If
            If (KalkIstOK.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(107).Value = CType(KalkIstOK.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Ausblenden.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(108).Value = CType(Ausblenden.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (ChildsClosed.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(109).Value = CType(ChildsClosed.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (ZugangLagerGebucht Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(110).Value = CType(ZugangLagerGebucht, String)
            End If
            If (AbgangLagerGebucht Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(111).Value = CType(AbgangLagerGebucht, String)
            End If
            If (GAEB_FrMenge.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(112).Value = CType(GAEB_FrMenge.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(112).Value = Global.System.DBNull.Value
            End If
            If (HatUnterPos.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(113).Value = CType(HatUnterPos.Value, Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenEigen.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(114).Value = CType(LohnMinutenEigen.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(114).Value = Global.System.DBNull.Value
            End If
            If (LohnMinutenFremd.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(115).Value = CType(LohnMinutenFremd.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (MinutenWahl Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(116).Value = CType(MinutenWahl, String)
            End If
            If (Zu_Lohn_EK.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(117).Value = CType(Zu_Lohn_EK.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Zu_Material_EK.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(118).Value = CType(Zu_Material_EK.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (Zu_Fremd_EK.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(119).Value = CType(Zu_Fremd_EK.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (LfdNrTmp.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(120).Value = CType(LfdNrTmp.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (TmpFormatZahl.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(121).Value = CType(TmpFormatZahl.Value, Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (LieferMontierenText Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(122).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(122).Value = CType(LieferMontierenText, String)
            End If
            If (Para35Anteil.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(123).Value = CType(Para35Anteil.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (KalkManuellNichtOk.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(124).Value = CType(KalkManuellNichtOk.Value, Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (BruttoPreis.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(125).Value = CType(BruttoPreis.Value, Double)
            Else
                Me.Adapter.InsertCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(126).Value = CType(MWSTID, Byte)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

    End Class

End Namespace
