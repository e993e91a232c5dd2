' Supplies the online-order module with a cached settings object, the work done after a document
' is printed, and checks on address completeness. VorgabenVerwalten keeps one shared
' ABA_GlobaleVariablen that is created on first access and replaced on demand. DruckFunktionen is
' built from a document number and then reads its totals from the temporary print tables. It then
' books stock, writes the totals, marks the head as printed and posts a debtor entry, in that
' order. Option Compare Text makes every string "=" and "<>" in this file case-insensitive.
Option Compare Text

Imports System.Globalization
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Lager
Imports Quatero.RegieDaten
Imports Quatero.RegieDaten.AllgemeineFunktionen
Imports Quatero.RegieDaten.RegieAuftrag

Public Class VorgabenVerwalten
    ''' <summary>
    ''' Shared across the whole process, so every caller of globalVorgaben sees the same settings
    ''' until globalVorgabenNachlesen replaces the instance.
    ''' </summary>
    Private Shared m_globalVar As ABA_GlobaleVariablen     ' globales Variablenobjekt

    ''' <summary>
    ''' Discards the cached settings and builds a new instance, whose constructor reads them again,
    ''' so later globalVorgaben calls see the current stored values.
    ''' </summary>
    Public Shared Sub globalVorgabenNachlesen()
        m_globalVar = Nothing
        m_globalVar = New ABA_GlobaleVariablen()
    End Sub

    ''' <summary>
    ''' Creates the settings object lazily on first use and returns the same instance afterwards.
    ''' </summary>
    Public Shared Function globalVorgaben() As ABA_GlobaleVariablen      ' globales Variablenobjekt
        If m_globalVar Is Nothing Then m_globalVar = New ABA_GlobaleVariablen()
        Return m_globalVar
    End Function


    ''' <summary>
    ''' Opens the settings UI for online orders, either the newer options dialog or the older
    ''' defaults tree, depending on VorgabeApp.IsProgramOptionsNeuAktiv.
    ''' </summary>
    Public Shared Sub OpenVorgabewerteABAOnlineDialog()
        If VorgabeApp.IsProgramOptionsNeuAktiv Then
            Dim ParentMenuItem As VorgabeParentNode = VorgabeParentNode.Onlineaufträge
            ' In the new dialog only ERP_Verwaltung gets the Onlineaufträge navigation tree;
            ' RegieAppBuero and every other mode get the same tree.
            If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.RegieAppBuero Then
                ProgramOptionsAufruf.OpenProgramOptions(ParentMenuItem.ToString, "Vorgaben",
                                              "Globale Einstellungen", Nothing, True, Nothing, ProgramOptionsNavBaum.Evrovan)
            ElseIf App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.ERP_Verwaltung Then
                ProgramOptionsAufruf.OpenProgramOptions(ParentMenuItem.ToString, "Vorgaben",
                                              "Globale Einstellungen", Nothing, True, Nothing, ProgramOptionsNavBaum.Onlineaufträge)
            Else
                ProgramOptionsAufruf.OpenProgramOptions(ParentMenuItem.ToString, "Vorgaben",
                                              "Globale Einstellungen", Nothing, True, Nothing, ProgramOptionsNavBaum.Evrovan)
            End If
        Else
            ' In the old dialog RegieAppBuero and ERP_Verwaltung both load the online-orders tree
            ' configuration; any other mode falls back to the standard configuration.
            If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.RegieAppBuero Then
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Onlineaufträge, "quatero Webservice",
                                            True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge)
            ElseIf App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.ERP_Verwaltung Then
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Onlineaufträge, "quatero Webservice",
                                            True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge)
            Else
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Onlineaufträge, "quatero Webservice",
                                            True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
            End If
        End If

    End Sub

End Class

Public Class ABA_GlobaleVariablen
    Inherits Quatero.RegieDaten.Vorgaben
    ''' <summary>
    ''' Values 1 and 2 match the AdresseArt codes accepted by PlausibilitätCheck.AdressePrüfen,
    ''' where 3 means both addresses.
    ''' </summary>
    Public Enum RegieAdresseArt
        Arbeitsstelle = 1
        Rechnung = 2
    End Enum


    Private Sub VorgabenLesen()
        MyBase.VorgabenLesen()
    End Sub

    ''' <summary>
    ''' Re-reads the settings into this same instance, unlike globalVorgabenNachlesen, which
    ''' replaces the shared object.
    ''' </summary>
    Public Shadows Sub Nachlesen()
        MyBase.VorgabenLesen()
    End Sub
    ''' <summary>
    ''' Private wrapper that forwards to the base writer unchanged, hiding the base member from
    ''' callers of this class.
    ''' </summary>
    Private Shadows Sub VorgabenSchreiben(Key As String, Value As Object, DatenFormat As String, _
        Optional LokalerWert As Boolean = False)
        MyBase.VorgabenSchreiben(Key, Value, DatenFormat, LokalerWert)
    End Sub

    ''' <summary>
    ''' Bit flags tested against a Kennung value: S_O is bit 0x2, S_B is bit 0x4 and S_D is bit
    ''' 0x100.
    ''' </summary>
    Public Const S_O As Integer = &H2I
    Public Const S_B As Integer = &H4I
    Public Const S_D As Integer = &H100I

    ''' <summary>
    ''' True only when both the S_B and S_D bits are set. For example, Kennung 0x104 (260) gives
    ''' True, while Kennung 0x4 gives False.
    ''' </summary>
    Public Function PaketEinzelpreiseDrucken(ByVal Kennung As Integer) As Boolean
        Dim b_4 As Boolean = (Kennung And S_B) <> 0
        Dim b_D As Boolean = (Kennung And S_D) <> 0
        Return b_4 And b_D
    End Function

    ''' <summary>
    ''' True only when both the S_B and S_O bits are set. For example, Kennung 6 gives True here but
    ''' False in PaketEinzelpreiseDrucken, because bit 0x100 is absent.
    ''' </summary>
    Public Function PaketOhneEinzelArtikel(ByVal Kennung As Integer) As Boolean
        Dim b_4 As Boolean = (Kennung And S_B) <> 0
        Dim b_S As Boolean = (Kennung And S_O) <> 0
        Return b_4 And b_S
    End Function

    ''' <summary>
    ''' Loads the stored defaults immediately, so a new instance is fully populated before use.
    ''' </summary>
    Public Sub New()
        VorgabenLesen()
    End Sub


End Class
Public Class DruckFunktionen
    ''' <summary>
    ''' Document number of the head record; every query below filters on it.
    ''' </summary>
    Public Property m_VorgangNummer As String
    ''' <summary>
    ''' Document type read from KleinteilKopf.Art in the constructor, or -1 if no head row was
    ''' found.
    ''' </summary>
    Public Property VorgangArt As Integer
    Public Property m_GesamtBetrag As Double
    Public Property m_GesamtMwst As Double
    Public Property m_GesamtNetto As Double

    ''' <summary>
    ''' Doubles apostrophes so a value can be placed inside a single-quoted SQL literal. Nothing is
    ''' passed through as Nothing.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        If Wert Is Nothing Then Return Nothing
        Return Wert.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Formats an amount with "." as the decimal separator and no grouping, after reducing it to
    ''' two decimals. For example, 1234.5 becomes "1234.5", because "{0}" does not pad to two
    ''' places.
    ''' </summary>
    Public Shared Function Format_Währungsbetrag(ByVal dblW As Double) As String
        Dim deCult As New CultureInfo("de-DE")
        With deCult.NumberFormat
            .NumberDecimalSeparator = "."
            .NumberGroupSeparator = ""
        End With
        dblW = UtilDouble.SetNachkomma(dblW, 2)

        Return String.Format(deCult, "{0}", dblW)

    End Function

    ''' <summary>
    ''' Fills the stock booking object for one element row. A positive quantity is booked as an
    ''' outgoing movement; zero or a negative quantity is booked as incoming.
    ''' </summary>
    Private Sub LagerKlasseBesetzen(ByVal clsLager As Buchen, ByVal Elementerow As DataRow, ByVal BuchMenge As Double)
        If BuchMenge > 0 Then
            clsLager.BuchungsArt = Buchen.BuchArt.Abgang
        Else
            clsLager.BuchungsArt = Buchen.BuchArt.Zugang
        End If

        clsLager.Lager = CLng(UtilInt.NZ(Elementerow("LagerNummer")))
        clsLager.ArtikelID = UtilInt.NZ(Elementerow("ArtikelIdent"))
        clsLager.HKZ = UtilString.NZ(Elementerow("HKZ"))
        clsLager.BestellNr = UtilString.NZ(Elementerow("Bestellnummer"))
        clsLager.BuchMenge = UtilDouble.NZ(BuchMenge)
        ' The movement is labelled with the head number of the element, so stock entries can be
        ' traced back to the document.
        clsLager.AbgangsOrt = "Regie: " & UtilString.NZ(Elementerow("KopfNummer"))
        clsLager.VerkaufAddieren = True
    End Sub

    ''' <summary>
    ''' Posts the document to debtor accounts and then flags the head as booked. An exception is
    ''' shown in a message box and swallowed, so the head stays unbooked if posting throws.
    ''' </summary>
    Private Sub DebitorenBuchen(Optional ByVal Bemerkung As String = "")
        Try
            If UtilString.IsStringLeer(Bemerkung) Then Bemerkung = "Regierechnung"
            ' Only heads with Art 1, 3 or 7 are posted. Other document types skip the posting and
            ' the Gebucht update entirely.
            Dim dtTBug As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData("Select * FROM KleinteilKopf WHERE (Art=1 Or Art=3 Or Art=7) And Nummer='" & SqlText(Me.m_VorgangNummer) & "'")

            If dtTBug.Rows.Count > 0 Then
                Dim w = "ProgID='" & GetProgId() & "' AND VorgangNr='" & SqlText(Me.m_VorgangNummer) & "'"
                'Mwsteinnahme = Fusion von Material und Lohn
                Dim dblMWStSatz As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Menge", "TmpRegieDrucktabelle", w & " AND ControlString='RA_MWST'"), 0) * 100
                Dim mwsteinnahme As Double = UtilDouble.NZ(Me.m_GesamtMwst, 0)
                Dim debetbetrag As Double = UtilDouble.NZ(Me.m_GesamtBetrag, 0)
                ' The print values are text with a "." decimal; the dot is swapped for a comma
                ' before UtilDouble.NZ converts them, and a missing value becomes 0.
                Dim UmsatzErloseNetto As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='Material_Netto'").Replace(".", ","), 0)
                Dim UmsatzErloseNetto2 As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='Lohn_Netto'").Replace(".", ","), 0)
                ' These three revenue amounts are always passed as zero; only the material and
                ' labour net values carry data.
                Dim newUmsatzErloseNetto As Double = 0.0
                Dim newUmsatzErloseNetto2 As Double = 0.0
                Dim newUmsatzErloseNetto17 As Double = 0.0
                Dim bankeinzug As Boolean = CBool(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("BankEinzung", "Adressen",
                                                                       "Nummer=" & dtTBug.Rows(0)("KundenNummer") & " AND Gruppe=" & dtTBug.Rows(0)("Gruppe")))
                ' The arrival amounts are the sum of the material and labour parts. For example,
                ' 20 + 30 gives 50 net.
                Dim IstanfahrtNetto As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='END_Material_Netto_DW'").Replace(".", ","), 0) + UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='END_Lohn_Netto_DW'").Replace(".", ","), 0)
                Dim IstanfahrtBrutto As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='END_Material_Brutto_DW'").Replace(".", ","), 0) + UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("DruckWert", "TmpRegieDrucktabelle_Teilwerte", w & " AND Art='END_Lohn_Brutto_DW'").Replace(".", ","), 0)
                Dim dWaehrung = Waehrung.GetWaehrung(CByte(dtTBug.Rows(0)("Druckwährung")))
                Dim DebitorenAllgemein As New Quatero.Debitoren.Allgemein.DebiAllgemeinConnect

                DebitorenAllgemein.DebiVerw_RechnungToDebitorenNeu(
                    0, dtTBug.Rows(0)("RechnungNummer"),
                    dtTBug.Rows(0)("Nummer"), UtilString.NZ(dtTBug.Rows(0)("Sachbearbeiter")),
                    CSng(dblMWStSatz), mwsteinnahme, debetbetrag, CStr(dtTBug.Rows(0)("KundenNummer")),
                    CDate(dtTBug.Rows(0)("RechnungsDatum")), CStr(dtTBug.Rows(0)("ZahlungZiel")),
                    UmsatzErloseNetto, UmsatzErloseNetto2, newUmsatzErloseNetto,
                    newUmsatzErloseNetto2, newUmsatzErloseNetto17, CStr(dtTBug.Rows(0)("Konto")),
                    CStr(dtTBug.Rows(0)("Gegenkonto")), Bemerkung, dWaehrung.WKZ,
                    UtilString.NZ(dtTBug.Rows(0)("Name3"), ""), bankeinzug, CInt(dtTBug.Rows(0)("SkontoZiel")),
                    IstanfahrtBrutto, IstanfahrtNetto)

                ' Runs only after the posting call returned without throwing, and records today's
                ' date as the booking date.
                Dim UpDateKopf As New Quatero.Basis.Datenbank.SqlShortUpdate("KleinteilKopf", "Nummer='" & SqlText(Me.m_VorgangNummer) & "'")
                UpDateKopf.AddFeldWithValue("Gebucht", True)
                UpDateKopf.AddFeldWithValue("BuchungsDatum", Now.ToShortDateString)
                UpDateKopf.Execute()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Books the stock for not-yet-booked elements of sales document types when the head has
    ''' LagerBuchen set. Credit notes (Art 4) ask the user first and are booked back into stock.
    ''' </summary>
    Private Sub LagerBuchen(ByVal DP As Druckengine.clsBaseLLDatenProvider)
        Try
            'Kopfdaten Holen
            Dim dtTblAuftragKopfdaten As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM KleinteilKopf WHERE Nummer='" & SqlText(Me.m_VorgangNummer) & "'")

            ' Rows(0) requires that the head exists; an empty result throws and ends up in the
            ' message box below.
            If UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art") = 2 _
                            Or UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) = 1 _
                            Or UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) = 3 _
                            Or UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) = 7 _
                            Or UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) = 4) And UtilBool.NZ(dtTblAuftragKopfdaten.Rows(0)("LagerBuchen")) Then

                If UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) = 4 And UtilBool.NZ(dtTblAuftragKopfdaten.Rows(0)("LagerBuchen")) Then
                    Dim response As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Möchten Sie die Artikel der Gutschrift wieder in das Lager buchen",
                                                                       EvrovanMsgBoxStyle.ButtonYesNo, "Buchen", "Nicht buchen", "RechnungDruck", "Buchen", "Lagerbuchen")
                    If response = EvrovanMsgBoxResult.EvrovanYes Then
                    Else
                        Exit Sub
                    End If
                End If

                ' Only elements with LagerGebucht=0 are read, so a repeated print does not book
                ' the same line twice.
                Dim dtTBug As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM KleinteilElemente WHERE KopfNummer='" & SqlText(Me.m_VorgangNummer) & "' AND LagerGebucht=0 ORDER BY LaufendeNummer")
                Dim MyLager As New Buchen(True)

                Dim DruckLager As New Lager.Drucken(Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken, 1)

                Dim bRet As Boolean

                ' The protocol is initialised before the loop, so the movement protocol printed
                ' afterwards covers only this run.
                Dim Protokolle As New Lager.Drucken.LagerProtokolle()
                '' Abbruch aller bisherige Änderungen und keine Bewegung
                Protokolle.Lager_BuchungsProtokoll_Init()

                For Each dRw As DataRow In dtTBug.Rows
                    If Not UtilInt.NZ(dRw("Lagernummer")) And (Not UtilInt.NZ(dRw("ArtikelIdent"))) Then ' Mitverkaufartikel 
                        bRet = False
                        ' Bug in Vb Steht das dblMenge eigetlich in der abhängigen Tabelle
                        Dim dblMenge As Double = UtilDouble.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Menge", "TmpRegieDrucktabelle",
                                                                                    "ProgID='" & GetProgId() & "' AND VorgangNr='" & SqlText(Me.m_VorgangNummer) & "' AND LfdNr=" & UtilInt.NZ(dRw("LaufendeNummer"))))
                        ' Lager Buchen
                        If UtilString.NZ(dtTblAuftragKopfdaten.Rows(0)("Art")) <> 4 Then
                            ' For a sale the printed quantity is booked as is. For example, 3
                            ' units gives an outgoing movement of 3.
                            Call LagerKlasseBesetzen(MyLager, dRw, dblMenge)
                            bRet = MyLager.Buchen(False)
                        Else
                            ' Minus weil Ware zurück 
                            Call LagerKlasseBesetzen(MyLager, dRw, dblMenge * -1)
                            bRet = MyLager.Buchen(False)
                        End If


                        ' Each element is flagged only when its own booking succeeded; failed
                        ' lines remain eligible for the next run.
                        If bRet Then
                            RegieDaten.RegieAuftrag.SqlConnector.RunSql("UPDATE KleinteilElemente SET Lagergebucht=1 WHERE KopfNummer='" & SqlText(UtilString.NZ(Me.m_VorgangNummer)) & "' " _
                                                & "AND LaufendeNummer=" & UtilInt.NZ(dRw("LaufendeNummer")))
                        End If
                    End If
                Next
                ' The movement protocol is printed only when the setting is greater than 1 and
                ' needs the caller's data provider.
                If UtilInt.NZ(VorgabenVerwalten.globalVorgaben.Lager_Buchungsprotokoll) > 1 Then
                    Protokolle.DP = DP
                    Protokolle.Bewegungsprotokoll_Drucken()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Stores the net total in KT_Summen under the pair document number and type. An existing row
    ''' is updated instead of a second one being inserted. Nothing is written when the net total is
    ''' empty.
    ''' </summary>
    Private Sub SummenSchreiben()
        If UtilDouble.NumLeer(Me.m_GesamtNetto) Then Exit Sub
        Dim sEx As String = RegieDaten.RegieAuftrag.SqlConnector.DLookUp("Nummer", "KT_Summen", "Nummer='" & SqlText(m_VorgangNummer) & "' AND ART=" & VorgangArt)
        If UtilString.IsStringLeer(sEx) Then
            Dim InSummen As New Quatero.Basis.Datenbank.SqlShortInsert("KT_Summen")
            InSummen.AddFeldWithValue("Nummer", Me.m_VorgangNummer)
            InSummen.AddFeldWithValue("Art", Me.VorgangArt)
            InSummen.AddFeldWithValue("Betrag", Me.m_GesamtNetto)
            InSummen.Execute()
        Else
            Dim UpDateSummen As New Quatero.Basis.Datenbank.SqlShortUpdate("KT_Summen", "Nummer='" & SqlText(m_VorgangNummer) & "' AND ART=" & VorgangArt)
            UpDateSummen.AddFeldWithValue("Betrag", Me.m_GesamtNetto)
            UpDateSummen.Execute()
        End If

    End Sub

    ''' <summary>
    ''' Sets the printed flag and timestamp matching the document type. Unlisted types, including
    ''' -1, only get GesamtBetrag updated.
    ''' </summary>
    Private Sub KopfDatenUpdate()
        Dim UpDateKopf As New Quatero.Basis.Datenbank.SqlShortUpdate("KleinteilKopf", "Nummer='" & SqlText(Me.m_VorgangNummer) & "'")

        Select Case Me.VorgangArt
            Case 7
                UpDateKopf.AddFeldWithValue("ArbeitsAuftragGedruckt", 1)
                UpDateKopf.AddFeldWithValue("ArbeitsAuftragGedrucktAm", Now)
            Case 4
                UpDateKopf.AddFeldWithValue("GutschriftGedruckt", 1)
                UpDateKopf.AddFeldWithValue("GutschriftGedrucktAm", Now)
            Case 8
                UpDateKopf.AddFeldWithValue("AuftragGedruckt", 1)
                UpDateKopf.AddFeldWithValue("AuftragGedrucktAm", Now)
            Case 1
                UpDateKopf.AddFeldWithValue("RG_Gedruckt", 1)
                UpDateKopf.AddFeldWithValue("RG_GedrucktAm", Now)
            Case 2
                UpDateKopf.AddFeldWithValue("LS_Gedruckt", 1)
                UpDateKopf.AddFeldWithValue("LS_GedrucktAm", Now)
            Case 0
                UpDateKopf.AddFeldWithValue("AG_Gedruckt", 1)
                UpDateKopf.AddFeldWithValue("AG_GedrucktAm", Now)
        End Select
        UpDateKopf.AddFeldWithValue("GesamtBetrag", Me.m_GesamtNetto)
        UpDateKopf.Execute()
    End Sub

    ''' <summary>
    ''' Entry point after printing. The totals must be set first, because SummenSchreiben,
    ''' KopfDatenUpdate and DebitorenBuchen read them.
    ''' </summary>
    Public Sub ToDoNachDruck(ByVal DP As Druckengine.clsBaseLLDatenProvider)
        Me.m_GesamtBetrag = Quatero.Basis.Datentypen.UtilDouble.NZ(
            Quatero.RegieDaten.RegieAuftrag.SqlConnector.DLookUp("GP", "TmpRegieDrucktabelle",
            "ProgID='" & Quatero.RegieDaten.AllgemeineFunktionen.GetProgId() & "' AND VorgangNr='" & SqlText(Me.m_VorgangNummer) & "' AND ControlString='RA_ENDBETRAG'"))
        Me.m_GesamtMwst = Quatero.Basis.Datentypen.UtilDouble.NZ(Quatero.RegieDaten.RegieAuftrag.SqlConnector.DLookUp("GP", "TmpRegieDrucktabelle", "ProgID='" & Quatero.RegieDaten.AllgemeineFunktionen.GetProgId() & "' AND VorgangNr='" & SqlText(Me.m_VorgangNummer) & "' AND ControlString='RA_MWST'"))
        ' Net is gross minus VAT. For example, RA_ENDBETRAG 119 and RA_MWST 19 give a net of 100.
        Me.m_GesamtNetto = Quatero.Basis.Datentypen.UtilDouble.NZ(Me.m_GesamtBetrag, 0) - Quatero.Basis.Datentypen.UtilDouble.NZ(Me.m_GesamtMwst, 0)
        LagerBuchen(DP)
        SummenSchreiben()
        KopfDatenUpdate()
        DebitorenBuchen("")

    End Sub

    ''' <summary>
    ''' Looks up the document type once; -1 marks a number with no head row.
    ''' </summary>
    Public Sub New(ByVal VorgangNummer As String)
        Me.m_VorgangNummer = VorgangNummer
        Me.VorgangArt = Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.RegieDaten.RegieAuftrag.SqlConnector.DLookUp(
            "Art", "KleinteilKopf", "Nummer='" & SqlText(m_VorgangNummer) & "'"), -1)
    End Sub
End Class
Public Class PlausibilitätCheck

    ''' <summary>
    ''' Uses late binding, so any object with Name1, Straße, PLZ and ORT members works. Any of the
    ''' four being empty fails the check.
    ''' </summary>
    Private Shared Function AdressDatenPrüfen(ByVal clsAdresse As Object) As Boolean
        With clsAdresse
            If UtilString.IsStringLeer(.Name1) Then Return False
            If UtilString.IsStringLeer(.Straße) Then Return False
            If UtilString.IsStringLeer(.PLZ) Then Return False
            If UtilString.IsStringLeer(.ORT) Then Return False
        End With

        Return True

    End Function

    ''' <summary>
    ''' AdresseArt 1 checks the work address, 2 the billing address and 3 both. Any other value
    ''' returns False without a message.
    ''' </summary>
    Public Shared Function AdressePrüfen(ByVal clsDaten As Daten, ByVal AdresseArt As Integer,
                                         Optional ByVal MitMeldung As Boolean = True) As Boolean
        If AdresseArt = 1 Then
            AdressePrüfen = AdressDatenPrüfen(clsDaten.clsRegieauftrag.AdresseArbeit)
            If Not AdressePrüfen AndAlso MitMeldung Then _
                EvrovanMsgBox.Show("Bitte überprüfen Sie die Arbeitsstellen-Anschrift", EvrovanMsgBoxStyle.PictureInformation,
                                "Adressdaten unvollständig")
        ElseIf AdresseArt = 2 Then
            AdressePrüfen = AdressDatenPrüfen(clsDaten.clsRegieauftrag.AdresseRechnung)
            If Not AdressePrüfen AndAlso MitMeldung Then _
                EvrovanMsgBox.Show("Bitte überprüfen Sie die Rechnung-Anschrift", EvrovanMsgBoxStyle.PictureInformation,
                                "Adressdaten unvollständig")
        ElseIf AdresseArt = 3 Then
            ' AndAlso skips the billing address once the work address fails, and a single combined
            ' message is shown.
            AdressePrüfen = AdressDatenPrüfen(clsDaten.clsRegieauftrag.AdresseArbeit) _
                            AndAlso AdressDatenPrüfen(clsDaten.clsRegieauftrag.AdresseRechnung)
            If Not AdressePrüfen AndAlso MitMeldung Then _
                EvrovanMsgBox.Show("Bitte überprüfen Sie die Arbeitsstellen / Rechnungs Anschrift", EvrovanMsgBoxStyle.PictureInformation,
                                "Adressdaten unvollständig")
        End If

    End Function
End Class
