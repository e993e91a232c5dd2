Imports System.Windows
Imports System.Windows.Input

Imports BelleTra.Basis.Listen
Imports Quatero.Basis.WPF

Imports Quatero.Kasse.Daten

Imports Quatero.Basis.App
Imports Quatero.Basis.WPF.Windows

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables
Imports Belletra.POS.FiskalyConnector.Datenklassen


Partial Public Class clsUiKasseMain
    Implements ComponentModel.INotifyPropertyChanged

#Region "Initialisierungen"

    ''' <summary>
    ''' Runs only when MitArbeiterSchalterAnzeigen is set. The label properties are filled by
    ''' reflection, one per DataTable row, in row order.
    ''' </summary>
    Private Sub MitarbeiterSchalterInit()

        If VorgabenVerwalten.globalVorgaben().MitArbeiterSchalterAnzeigen Then
            '' Mitarbeiter Schalter Aktualisieren und Anzeigeparameter setzen

            Dim objstartTasten_Daten As New cls_Daten_Kasse_StartTasten

            Dim dtaMit As DataTable = objstartTasten_Daten.GetDataTable_Belegte

            Dim myPropInfo As System.Reflection.PropertyInfo
            Dim intCount As Integer = 1

            Dim objType As Type = Me.GetType()

            For Each dtrRow As DataRow In dtaMit.Rows

                ' The nth row sets lbl_MitArbeiter_btn&lt;n&gt;, so the third row sets
                ' lbl_MitArbeiter_btn3. When no property has that name, GetProperty returns
                ' Nothing and the row is skipped.
                myPropInfo = objType.GetProperty("lbl_MitArbeiter_btn" & intCount)
                If Not (myPropInfo Is Nothing) Then myPropInfo.SetValue(Me, dtrRow("Taste"), Nothing)

                intCount = intCount + 1
            Next

            ' All nine visibility properties are notified, whatever the number of rows.
            PropertyChanged("vis_MitArbeiter_btn1")
            PropertyChanged("vis_MitArbeiter_btn2")
            PropertyChanged("vis_MitArbeiter_btn3")
            PropertyChanged("vis_MitArbeiter_btn4")
            PropertyChanged("vis_MitArbeiter_btn5")
            PropertyChanged("vis_MitArbeiter_btn6")
            PropertyChanged("vis_MitArbeiter_btn7")
            PropertyChanged("vis_MitArbeiter_btn8")
            PropertyChanged("vis_MitArbeiter_btn9")

        End If

    End Sub

#End Region


#Region "Funktionstasten"

#Region "Rückgabe"
    ''' <summary>
    ''' Objekt für den Befehl Rückgabe
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property doRückgabe As ICommand
        Get
            ' The command is created on first access and the same instance is returned afterwards.
            If cmd_doRückgabe Is Nothing Then cmd_doRückgabe = New UiDelegateCommand(AddressOf ExecRückgabeBuchen)
            Return cmd_doRückgabe
        End Get
    End Property

    ''' <summary>
    ''' Reversing the sign of the selected row's quantity is allowed only when AktionZugelassen
    ''' permits MengeAendern for that row's VorgangsArt. The whole body sits in a Try, and the focus
    ''' reset at the end runs on every path.
    ''' </summary>
    Private Sub ExecRückgabeBuchen()

        Try

            '' Nur zugelassen, wenn die aktuelle Aktion zugelassen ist
            If Not (AktionZugelassen(AktionenBeimErfassen.MengeAendern)) Then Exit Sub

            If PositionenVorhanden() AndAlso objPositionen.PositionSelektiert Then

                '' Rückgabe einer Reservierung
                '' Es muss die Reservierungszeile mit der Reservierungsnummer erfasst sein, das Vorgangsartikel muss true sein.
                If UtilString.NZ(objPositionen.SelektierteZeile.ReservierungsNummer, "") <> "" And UtilBool.NZ(objPositionen.SelektierteZeile.VorgangsArtikel, False) = True Then

                    Select Case EvrovanWpfMsgBox.Show("clsUIKasseMain", "Rückgabe einer Reservierung", "Beim aktuellen Artikel handelt es sich um eine Kundenreservierung", "Rückgabe einer Reservierung", "Reservierung in Lager buchen", "Artikel in Lager buchen", "Abbrechen", Nothing, "")

                        ' 6 and 7 are the Yes and No results of the three-button dialog, and any
                        ' other result falls through without a change. Each booking step below
                        ' runs only if the one before it returned True, so the position is deleted
                        ' only after all of them succeed.
                        Case 6 ' YES -  Reservierung in Lager buchen
                            '' Beleg-Reservierungsdatensatz löschen und Lagerbuchung erstellen.

                            If BelleTra.Artikel.Allgemein.Buchung.ReservierungAbbuchen(objPositionen.SelektierteZeile.ReservierungsNummer, objPositionen.SelektierteZeile.EingabeMenge, True, objPositionen.SelektierteZeile.ArtikelIdent, False, "Kasse " & objPositionen.SelektierteZeile.KassenNr & " Rückgabe BelegNr=" & objPositionen.SelektierteZeile.BelegNr) Then

                                ' EingabeMenge still has its original sign here, because this
                                ' branch never negates it.
                                If BelleTra.Artikel.Allgemein.Buchung.LagerBuchen(objPositionen.SelektierteZeile.ArtikelIdent, objPositionen.SelektierteZeile.EingabeMenge, 0, 0, 0, "", 0, False, False, DateTime.MinValue, DateTime.MinValue, True, "Reservierung in Lager", 0, "") Then

                                    BelleTra.Artikel.Allgemein.Reservierung.ReservierungRückgabeVermerken(objPositionen.SelektierteZeile.ReservierungsNummer, objPositionen.SelektierteZeile.EingabeMenge)

                                    '' Löschen der der Position
                                    objF_Tasten_Verarbeiten.EXECAktPositionLoeschen()

                                End If


                            End If

                        ' Clearing ReservierungsNummer and VorgangsArtikel makes the row an
                        ' ordinary article, so a later return on it takes the plain sign-flip
                        ' path.
                        Case 7 ' NO -  Artikel in Lager buchen
                            '' Position in Lager buchen, Flags Reservierungsnummer und VorgangsArtikel löschen;
                            '' Position wird im Buchhaltungslauf zugebucht, 

                            objPositionen.SelektierteZeile.ReservierungsNummer = ""
                            objPositionen.SelektierteZeile.VorgangsArtikel = False

                            ' These nested checks keep row 0 from being read when the receipt
                            ' table is missing or empty. KundenInfosInBeleg is called only when
                            ' both AdrGruppe and AdrNummer are non-zero.
                            If Not (objBelegeDaten Is Nothing) Then
                                If Not (objBelegeDaten.Rows Is Nothing) Then
                                    If objBelegeDaten.Rows.Count > 0 Then
                                        If Not (objBelegeDaten.Rows(0) Is Nothing) Then
                                            If UtilInt.NZ(objBelegeDaten.Rows(0).AdrGruppe, 0) <> 0 AndAlso UtilInt.NZ(objBelegeDaten.Rows(0).AdrNummer, 0) <> 0 Then
                                                KundenInfosInBeleg(0, 0, True, True, False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Negating toggles the sign, so a quantity of 2 becomes -2, and a
                            ' second return makes it 2 again. A zero quantity is left as it is.
                            If UtilDouble.NZ(objPositionen.SelektierteZeile.EingabeMenge, 0) <> 0 Then
                                objPositionen.SelektierteZeile.EingabeMenge = objPositionen.SelektierteZeile.EingabeMenge * (-1)
                            End If

                        Case vbCancel
                            '' Rückgabe abbrechen
                    End Select

                Else ' KEINE RESERVIERUNG
                    '' Vorzeichen umkehren
                    If UtilDouble.NZ(objPositionen.SelektierteZeile.EingabeMenge, 0) <> 0 Then
                        objPositionen.SelektierteZeile.EingabeMenge = objPositionen.SelektierteZeile.EingabeMenge * (-1)
                    End If

                End If

                ' The total is recalculated on every path, including cancel. For example, VK 12.50
                ' with quantity -2 gives a Gesamt of -25.00.
                objPositionen.SelektierteZeile.Gesamt = UtilDouble.NZ(objPositionen.SelektierteZeile.VK, 0) * UtilDouble.NZ(objPositionen.SelektierteZeile.EingabeMenge, 0)

                objPositionen.AnzeigeBelegSummeAktualisieren()

            Else
                '' Kein Artikel vorhanden
                EvrovanWpfMsgBox.Show("", "", "Bitte sacannen Sie zuerst den Artikel, den Sie zurücknehmen möchten", "Kein Artikel vorhanden", "OK")

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)


        End Try

        DoSuchbegriffFocusSetzen(False)

    End Sub

#End Region

#Region "Do99Kasse"
    Private _MerkeKasse As Integer
    Private Property MerkeKasse As Integer
        Get
            Return _MerkeKasse
        End Get
        Set(ByVal Value As Integer)
            _MerkeKasse = Value
        End Set

    End Property
    Public ReadOnly Property do99Kasse As ICommand
        Get
            If cmd_do99Kasse Is Nothing Then cmd_do99Kasse = New UiDelegateCommand(AddressOf Execdo99Kasse)
            Return cmd_do99Kasse
        End Get
    End Property

    ''' <summary>
    ''' KassenNr must be saved in MerkeKasse before it is overwritten, or the previous register
    ''' number is lost. ExecNeuerVorgang runs after the switch, so the new transaction uses register
    ''' 99.
    ''' </summary>
    Private Sub Execdo99Kasse()

        Try
            Haupt_F_Tasten_99_Visibility = AnzeigeAusblenden

            MerkeKasse = KassenNr
            KassenNr = 99
            ExecNeuerVorgang()

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub
#End Region

#End Region

#Region "Beginn Kassiervorgang"

    ''' <summary>
    ''' KassenNr is set on objBelegeDaten before GetAktuelleBelegNummer is called on the same
    ''' object. Any exception shows a message and returns False.
    ''' </summary>
    Private Function BeglegUndVogangsDatenInit() As Boolean

        Try
            objBelegeDaten.KassenNr = KassenNr

            '' Belegnummer ermitteln und zuweisen
            objBelegeDaten.BelegNr = objBelegeDaten.GetAktuelleBelegNummer()
            BelegNr = objBelegeDaten.BelegNr

            PositionenSetzen()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

        Return True

    End Function


    ''' <summary>
    ''' After each storno this method calls itself again, so open receipts are cancelled one per
    ''' pass until the check passes or the user declines. The nested calls each run their own
    ''' AutoStorno result message.
    ''' </summary>
    Private Sub NochNichtAbgeschlosseneBelegPrüfen()

        '' Prüfen ob für die aktuelle Kasse nicht abgeschlossene Belege vorhanden sind.

        If VorgabenVerwalten.globalVorgaben.PlausiCheckAn Then

            Dim objAbschlussDaten As New AbschlussDaten
            Dim strMsgPlausiCheckText As String = ""
            Dim intBelegNr As Integer = 0

            objAbschlussDaten.KassenNr = KassenNr

            If objAbschlussDaten.BelegOhneAbschlussAufPlausiChecken(strMsgPlausiCheckText, intBelegNr, True) = False Then

                ' The storno step runs only when the check returned a receipt number that NumLeer
                ' does not report as empty.
                If UtilInt.NumLeer(intBelegNr) = False Then

                    Dim boolStorno As Boolean = False

                    ' With AutoStorno set, OrElse short-circuits, so neither dialog is shown and
                    ' the storno always runs.
                    If VorgabenVerwalten.globalVorgaben.AutoStorno OrElse EvrovanWpfMsgBox.Show("Kasse", "FehlerBelegBeiStartGefunden", strMsgPlausiCheckText, "ACHTUNG - Fehlerhafter Beleg", "Fehlerhaften Beleg stornieren", "Ohne Storno weiter") = MessageBoxResult.Yes Then

                        ' In this second dialog the first button, "Storno abbrechen", is Yes and
                        ' the second, "Storno fortsetzen", is No. That is why vbNo is the result
                        ' that continues the storno.
                        If VorgabenVerwalten.globalVorgaben.AutoStorno OrElse EvrovanWpfMsgBox.Show("Kasse", "FehlerBelegBeiStartGefunden", "Achtung: Wenn sie mit 2 Kassen und einer einzigen Kassennummer arbeiten, kann ein Storno dieses Vorgangs zu Problemen führen!" & vbCrLf & "Bitte sehen Sie nach ob ein Kassiervorgang an einem anderen Kassenrechner geöffnet ist." & vbCrLf & vbCrLf & "Storno nur durchführen wenn kein anderer Kassenvorgang aktiv ist!", "ACHTUNG - Fehlerhafter Beleg", "Storno abbrechen", "Storno fortsetzen") = vbNo Then

                            '' Storno des Beleges durchführen
                            objBelegeDaten.BelegNr = intBelegNr
                            boolStorno = objBelegeDaten.Storno("Fehlerhafter Beleg", False, True, False)

                            '' (AccessDoEvents)
                            App.AccessDoEvents()
                            ' The two-second pause, with message pumping before and after, comes
                            ' before the recursive re-check.
                            System.Threading.Thread.Sleep(2000)
                            App.AccessDoEvents()
                            App.AccessDoEvents()

                            '' Nochmals nachgucken ob noch Kassiervorgänge laufen!
                            NochNichtAbgeschlosseneBelegPrüfen()

                            '' (AccessDoEvents)
                            App.AccessDoEvents()
                        End If

                    End If

                    ' The result message is shown only in AutoStorno mode. Without AutoStorno,
                    ' boolStorno stays False and nothing is reported.
                    If VorgabenVerwalten.globalVorgaben.AutoStorno Then

                        If boolStorno Then
                            EvrovanWpfMsgBox.Show("Kasse", "FehlerBelegBeiStartGefunden", "Der letzte Kassenvorgang wurde nicht korrekt abgeschlossen - Bitte erfassen Sie den letzten Vorgang ernneut", "Letzter Beleg wurde storniert", "Neu erfassen")
                        Else
                            EvrovanWpfMsgBox.Show("Kasse", "FehlerBelegBeiStartGefunden", "Fehler beim Auto-Storno - Bitte DORDEREL informieren", "Letzter Beleg wurde nicht storniert", "Bitte Fehler an DORDEREL melden")
                        End If

                    End If
                End If
            End If
        End If

    End Sub

#End Region

#Region "Betrag auf Minus prüfen"
    ''' <summary>
    ''' A customer address is forced when the receipt has none and either a row total or the receipt
    ''' sum is at or below AbNegativemPreisKundeErzwingen. With a threshold of -9.99, a row of
    ''' -12.00 triggers it, and so does a sum of exactly -9.99.
    ''' </summary>
    Public Sub BetragAufMinusPruefen()

        Dim boolNPräferenz As Boolean = False

        Try

            If Not (objBelegeDaten Is Nothing) Then

                ' Row 0 is read without a count check. A missing row raises an exception, which
                ' the Catch reports.
                If UtilInt.NumLeer(objBelegeDaten.Rows(0).AdrNummer) Then

                    If Not (objPositionen Is Nothing) Then
                        If objPositionen.Rows.Rows.Count > 0 Then

                            For intL As Integer = 0 To objPositionen.Rows.Rows.Count - 1
                                If UtilDouble.NZ(objPositionen.Rows.Rows(intL).Gesamt) <= UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.AbNegativemPreisKundeErzwingen) Then
                                    '' Betrag unter dem Wert für Kundenerzwingen ( = z.B. unter -9.99 €)
                                    '' MERKER negative
                                    boolNPräferenz = True
                                    Exit For
                                End If
                            Next

                        End If
                    End If

                    ' The receipt sum is checked even when no position rows exist.
                    If UtilDouble.NZ(objPositionen.AnzeigeBelegSumme, 0) <= VorgabenVerwalten.globalVorgaben.AbNegativemPreisKundeErzwingen Then
                        '' Betrag unter dem Wert für Kundenerzwingen ( = z.B. unter -9.99 €)
                        '' MERKER negative
                        boolNPräferenz = True
                    End If

                    If boolNPräferenz Then
                        '' Der Betrag ist negativ, Der Kundschaft erzwingen
                        '' Frage bei negativem Betrag
                        Do
                            EvrovanWpfMsgBox.Show("KasseMain", "AdresseEigeben", "Betrag neagtiv - Sie müssen dem Beleg eine Adresse zuordnen", "Negativer Betrag", "OK")

                            '' Mit F3 eine Adresse mit OK betätigung zuordnen
                            AdressDatenSuchen()

                            If Not UtilInt.NumLeer(objBelegeDaten.Rows(0).AdrNummer) Then
                                Exit Do
                            End If

                        Loop
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

#Region "AktionenZugelassen"


    ''' <summary>
    ''' Returns True when there are no positions, no row is selected, or the VorgangsArt is not
    ''' handled below. VorgangsArt is compared as a string.
    ''' </summary>
    Public Function AktionZugelassen(ByVal Aktion As AktionenBeimErfassen) As Boolean

        '' Eingefügt am 20140306
        '' Je nach erfasstem Vorgangsart sind einzelne Aktionen nicht zugelassen. Speziell die Auswahl von Vorgangsarten innerhalb der Positionen
        '' sind abhängig von den bereits gesetzten Vorgangsarten

        Dim strVorgangsArt As String
        Dim boolReturn As Boolean = True

        If Not (objPositionen Is Nothing) Then
            If objPositionen.Rows.Rows.Count > 0 Then
                ' Nur Prüfen, wenn eine Zeile vorhanden ist

                If objPositionen.PositionSelektiert Then

                    '' Die aktuelle Zeile kann auch abgefragt werden:
                    strVorgangsArt = objPositionen.SelektierteZeile.VorgangsArt

                    Select Case strVorgangsArt

                        ' For Anzahlung all four actions are blocked.
                        Case "6" ' -  Vorgangsart Anzahlung
                            '' Keine Artikel, keine Rabatte, Preis auf 0 setzen.
                            '' ****************************
                            '' BEI KASE IMMER OHNE REABATTGEWÄHREN
                            '' *****************************

                            Select Case Aktion
                                Case AktionenBeimErfassen.MatchcodeAendern,
                                AktionenBeimErfassen.MengeAendern,
                                AktionenBeimErfassen.PreisAendern,
                                AktionenBeimErfassen.RabattGewaehren
                                    boolReturn = False
                            End Select

                        ' For Gutschein only PreisAendern stays allowed.
                        Case "2" ' -  Vorgangsart Gutschein


                            Select Case Aktion
                                Case AktionenBeimErfassen.MatchcodeAendern,
                                AktionenBeimErfassen.MengeAendern,
                                AktionenBeimErfassen.RabattGewaehren
                                    boolReturn = False
                            End Select

                        Case "3" ' -  Vorgangsart 3 = Rechnung
                            '' Bei Rechnungen ist es nicht erlaubt Rabatte zu geben, oder Matchcode Artikel, oder VerläuferArtikel auszuwählen

                            Select Case Aktion
                                Case AktionenBeimErfassen.MatchcodeAendern,
                                AktionenBeimErfassen.MengeAendern,
                                AktionenBeimErfassen.PreisAendern,
                                AktionenBeimErfassen.RabattGewaehren
                                    boolReturn = False
                            End Select

                        ' Only the ISBN value "Fremd Gutschein", compared exactly, lifts the
                        ' restrictions. Any other reservation row blocks all four actions.
                        Case "4" ' -  Vorgangsart Reservierungen.
                            '' Bei Reservierungen ist es bisher nicht erlabut Rabatt zu geben oder Mengen zu ändern, historisch wurde dies nicht zugelassen.
                            '' Die aktuelle Rechtslage lässt dies jedoch zu, die Preise müssen beim Ausbuchen geändert werden.

                            '' Bei Reservierungen mit der ISBN "Fremd Gutschein" sind Rabattierungen zugelassen

                            If objPositionen.SelektierteZeile.ISBN = "Fremd Gutschein" Then
                                boolReturn = True
                            Else
                                Select Case Aktion
                                    Case AktionenBeimErfassen.MatchcodeAendern,
                                    AktionenBeimErfassen.MengeAendern,
                                    AktionenBeimErfassen.PreisAendern,
                                    AktionenBeimErfassen.RabattGewaehren
                                        boolReturn = False
                                End Select
                            End If

                        Case "9" ' -  Schuldenausgleich: Nur die Adresse zuweisen
                            '' Bei Schuldenausgleich mit der ISBN "Fremd Gutschein" sind Rabattierungen zugelassen

                            If objPositionen.SelektierteZeile.ISBN = "Fremd Gutschein" Then
                                boolReturn = True
                            Else
                                Select Case Aktion
                                    Case AktionenBeimErfassen.MatchcodeAendern,
                                    AktionenBeimErfassen.MengeAendern,
                                    AktionenBeimErfassen.PreisAendern,
                                    AktionenBeimErfassen.RabattGewaehren
                                        boolReturn = False
                                End Select
                            End If

                        ' VorgangsArt "7" blocks all four actions, so ExecRückgabeBuchen is
                        ' refused for such rows.
                        Case "7" ' Normaler Verkauf
                            Select Case Aktion
                                Case AktionenBeimErfassen.MatchcodeAendern,
                                AktionenBeimErfassen.MengeAendern,
                                AktionenBeimErfassen.PreisAendern,
                                AktionenBeimErfassen.RabattGewaehren
                                    boolReturn = False
                            End Select

                        Case Else
                            boolReturn = True

                    End Select
                End If
            End If
        End If

        Return boolReturn

    End Function

#End Region

#Region "KasseMussNeuGestartetWerden"
    Private _KasseMussNeuGestartetWerden As Boolean
    Public Property KasseMussNeuGestartetWerden As Boolean
        Get
            Return _KasseMussNeuGestartetWerden
        End Get

        Set(ByVal Value As Boolean)
            _KasseMussNeuGestartetWerden = Value
        End Set

    End Property

#End Region

#Region "InitBasic"

    ''' <summary>
    ''' DatenStandOrtZuweisen runs first, because the steps after it read settings and data.
    ''' </summary>
    Private Sub InitBasic()


        '' In utl KasseStart werden die Globalen Objekte gesetzt
        '' GlobalVorgaben und DatenStandort

        '' 20141219
        '' Beim Bearbeiten der KasseMain aus der Quatero.Kasse ins Quatero.Kasse.FilialeXXX
        '' wird  der Standpfad (StandortDaten) der Lokalen DB kopien des Users
        '' dann je nach Filiale angepasst

        DatenStandOrtZuweisen()


        '' Globales Objekt MenüAufrufe instanzieren
        If obj_KasseMain_MenüAufrufe Is Nothing Then
            obj_KasseMain_MenüAufrufe = New KasseMain_MenüAufrufe(Me)
        End If


        If VorgabenVerwalten.globalVorgaben().VKPreisEingabe_Gross Then
            If Obj_PreisEingabeGross Is Nothing Then
                Obj_PreisEingabeGross = New clsUIPreisEingabeGross(Me)
            End If
        End If

        '' TERMINAL NUMMER PRÜFUNG


        KassenNr = VorgabenVerwalten.globalVorgaben().TerminalNummer

        ' If NumLeer reports the terminal number as empty, the settings dialog is offered once and
        ' the settings are reread.
        If UtilInt.NumLeer(KassenNr) Then

            Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("", "", "Bitte stellen Sie in den Grundeinstellungen die Terminalnummer dieser Kasse ein.", "Terminalnummer = 0", "OK")

            ' Grundeinstellungen anzeigen.
            obj_KasseMain_MenüAufrufe.ExecDoEinstellungen()

            ' Die Terminalnummer hat sich evntl. geändert. Neu einlesen und testen.
            VorgabenVerwalten.globalVorgabenNachlesen()
            KassenNr = VorgabenVerwalten.globalVorgaben().TerminalNummer

        End If

        ' If the number is still empty, the restart flag is set but the rest of the initialisation
        ' still runs.
        If UtilInt.NumLeer(KassenNr) Then
            '' Wenn keine Terminalnummer eingestellt, Print-Form und KasseStart schließen.

            Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("", "", "Die Terminalnummer ist leider immer noch 0. Es kann kein Beleg erstellt werden, ohne korrekte Terminalnummer", "Terminalnummer = 0", "OK")
            KasseMussNeuGestartetWerden = True

        End If

        ''Wir brauchen eine GUID von Fiskaly, sollte die Kassen-DB in einer Cloud mehr als 25 Kassen besitzen und keine Registrierte DB haben.
        ''Ansonst wird einfach die ClientID aus dem Reg. gelesen.
        If Debugger.IsAttached Then
            ''Damit FiskalyID-Test funktioniert.
            GlobalVar.LoadVariables()
        End If


        ' KassenSichV is switched on automatically only when it is off, the date in the condition
        ' has passed, the country is empty, "D" or "DE", and KassenSichV_AnzahlKassen is above
        ' zero.
        If Not VorgabenVerwalten.globalVorgaben.KassenSichV_Aktiv And Date.Now >= New Date(2020, 10, 1) Then
            ''Neu seit dem 24.05.2021 Falls es keine Firmierung gibt, wird davon ausgegangen das Deutschland die Ausnahme sein soll.
            If GlobalVar.getFirmierung.Land = "" Or GlobalVar.getFirmierung.Land = "D" Or GlobalVar.getFirmierung.Land = "DE" Then
                If GlobalVar.LiBraSRegistierung.KassenSichV_AnzahlKassen > 0 Then
                    EvrovanWpfMsgBox.Show("Kasse", "KassenSichV wird aktiviert", "Die Kassensicherungsverordnung ist ab heute verpflichtend und wird nun aktiviert.", "KassenSichV wird aktiviert", "OK")
                    GlobalVar.UpdateTSSVersion(GlobaleVariablen.TssVersionType.TssVersionV2)
                    VorgabenVerwalten.globalVorgaben.KassenSichV_Aktiv = True
                End If

            End If
        End If

        If VorgabenVerwalten.globalVorgaben.KassenSichV_Aktiv Then
            ' An empty TSS id starts GetOrCreateTss. Success is accepted only if
            ' GlobalVar.Fiskaly_TssID then equals the returned id. On a mismatch an error is
            ' logged and the settings are not reread.
            If GlobalVar.Fiskaly_TssID = "" Then
                Dim strClientName As String = KassenSichV.getClient.getTSSBezeichnung
                Dim objTss As FiskalyTss = KassenSichV.getClient.GetOrCreateTss(strClientName)

                If Not IsNothing(objTss) AndAlso objTss.Id.ToString <> "" Then
                    If GlobalVar.Fiskaly_TssID <> objTss.Id.ToString Then
                        Logging.Alert(Logging.LibrasModul.POS, "Fehler beim erstellen der GUID. GlobalVar passt nicht zur Rückmeldung!")
                    Else
                        ' Vorgaben neu lesen.
                        VorgabenVerwalten.globalVorgabenNachlesen()
                        EvrovanWpfMsgBox.Show(NameOf(clsUiKasseMain), "TSE Aktivierung", String.Format("Die KassenSicherungverordnung wurde erfolgreich aktiviert. TSE Version ist {0}", objTss.Version), "TSE Aktivierung", "OK")
                        Logging.Info(Logging.LibrasModul.POS, String.Format("KassenSichV - TssID wurde abgerufen und gespeichert! TSE-ID={0} - TSE-Version={1}", objTss.Id, objTss.Version))
                    End If

                Else
                    Logging.Alert(Logging.LibrasModul.POS, "Es wurde keine TSS beim erstellen zurückgegeben. Connector nicht nutzbar!")
                End If
            Else
                '' Gucken ob in FiskalySignatureValues vorhanden - 
                ''  nein,  Rückmeldung zur version aus DB holen und auch in FiskalySignatureValue schreiben
                '' Einmalige Routine zur Befüllung der Signatur-Tabelle
                If Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Datenbank.SqlConnect.DCount("TseGuid", "Kasse_TSE_Kopf"), 0) = 0 Then
                    Dim objTss1X As FiskalyTss
                    ' The 2X client is asked only if the 1X lookup returned a non-empty id. Its
                    ' result replaces objTss1X, so if the 1X lookup finds nothing, or the 2X
                    ' lookup returns nothing, no DB entry is created.
                    objTss1X = KassenSichV.getClient(GlobaleVariablen.TssVersionType.TssVersionV1).GetTSS(GlobalVar.Fiskaly_TssID)
                    If Not IsNothing(objTss1X) AndAlso Not IsNothing(objTss1X.Id) AndAlso objTss1X.Id <> "" Then
                        objTss1X = KassenSichV.getClient(GlobaleVariablen.TssVersionType.TssVersionV2).GetTSS(GlobalVar.Fiskaly_TssID)
                    End If
                    If Not IsNothing(objTss1X) AndAlso Not IsNothing(objTss1X.Id) AndAlso objTss1X.Id <> "" Then
                        KassenSichV.getClient.CreateTssDbEntry(objTss1X.Id, objTss1X.Version, objTss1X.LibrasInternalVersion, "", "")
                    End If
                End If
            End If
        End If


        '' Anzahlungen einbuchen, wenn die Filiale mehrere Mwst-Sätze hat
        AnzahlungenEinbuchen_WegenMwSt()


        ' KassenNr has to be set on objBelegeDaten before the receipt number is fetched for this
        ' register.
        objBelegeDaten.KassenNr = KassenNr
        BelegNr = objBelegeDaten.GetAktuelleBelegNummer()

        AktuellesDatum = FormatDateTime(Now, DateFormat.LongDate)

        PositionenEnabled = False

        objGutscheinGefunden = New clsUIGutschein_Anzeige_Klein(Me)

        If Not (VorgabenVerwalten.globalVorgaben.TestModus_OhneSchnelleZugriffLeiste) Then
            Call objArtikelSchnellZugriff.SchnellZugriffArtikelAnzeigen(False)

            If Not objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility = AnzeigeAusblenden Then
                objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility = AnzeigeAusblenden

            End If
        End If

        '' Beleg-Felder Unsichtbar schalten
        PositionenVisibility = Visibility.Hidden
        Tools_ZahlungsArtAendernVisibility = AnzeigeAusblenden

        FelderInit()

        '' Grundstatus der Funzionszuweisungstasten setzen auf Reservierungen zuweisen
        '' -  Enabled = True, Text und Function setzen.

        btnAnzahlungText = "Reservierung" & vbLf & "anzahlen"


        '' Terminal-Nummer im Eingabefeld Bearbeiten schalten
        TerminalNrEnabledSetzen(VorgabenVerwalten.globalVorgaben.TerminalNrÄndernMöglich)
        KassenTitelSetzen("")

        '' Initialisierung des Displays
        DisplayAnzeigen(VorgabenVerwalten.globalVorgaben.DisplayText)

        '' Artikelzeile und Menüleiste Disabeln => Eingabe nur nach drücken des entsprechenden Buttons
        CtrlsAktivieren(False)

        '' Funktionstasten aktivieren
        FunktionsButtonsEnabled = True


        ' Diagnose der Grafikbeschlaeunigung
        If VorgabenVerwalten.globalVorgaben.ProtokollAn Then

            '' Die Stufe steht im oberen Wort des Rückgabewertes
            Dim intTier As Integer = System.Windows.Media.RenderCapability.Tier >> 16

            ' After the shift, 0x00020000 gives tier 2. Only 0 and 1 get their own message.
            Select Case intTier
                Case 0
                    MsgBox("Grafikbeschleunigung ist ausgeschaltet: ")

                Case 1
                    MsgBox("Grafikbeschleunigung ist eingeschränkt verfügbar: ")

                Case Else
                    MsgBox("Grafikbeschleunigung  vorhanden: " & intTier.ToString)

            End Select

        End If

        ' MitArbeiterSchalterInit: Anzeige direkt ab Programmstart und mögliche Initialisierung
        ' Den Beschriebungstext auf dem Button.
        MitarbeiterSchalterInit()

    End Sub


#Region "Sicherstellen dass es Positionen und datenzeilen gibt."

    ''' <summary>
    ''' Returns False both when the flag shows the fix has already started and when an exception
    ''' occurs, so a caller cannot tell these cases apart.
    ''' </summary>
    Public Function GoBD_Reorg_Fix() As Boolean

        Try
            '' 20121006 nach Vorgabe readonly Daten setzen.
            '' 20140504 Nur einmalig starten
            If VorgabenVerwalten.globalVorgaben.GoBD_Daten_Reorg_Fix_Wurde_gestartet = False Then

                Dim objDaten As New clsDaten_Belege

                objDaten.KassenNr = KassenNr
                Return objDaten.GoBD_Reorg_Fix

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False

        End Try

        Return False

    End Function

    ''' <summary>
    ''' The flag is set before the work, so it stays True even if GoBD_Reorg throws.
    ''' </summary>
    Public Function GoBD_Daten_Reorg() As Boolean

        '' Spalte Reorg in BelegPositionen und BelegeKopf auf 1 setzen, wenn qty*VK = VK

        VorgabenVerwalten.globalVorgaben.GoBD_Daten_Reorg_Wurde_gestartet = True

        Try
            Dim objDaten As New clsDaten_Belege

            objDaten.KassenNr = KassenNr
            Return objDaten.GoBD_Reorg

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False

        End Try

    End Function


    ''' <summary>
    ''' boolEnable takes effect only when TerminalNrÄndernMöglich is set. Otherwise the field is
    ''' always disabled.
    ''' </summary>
    Private Sub TerminalNrEnabledSetzen(ByVal boolEnable As Boolean)
        If VorgabenVerwalten.globalVorgaben.TerminalNrÄndernMöglich Then
            TerminalNrÄndernMöglich_Enabled = boolEnable
        Else
            TerminalNrÄndernMöglich_Enabled = False
        End If
    End Sub


#End Region

#End Region

End Class
