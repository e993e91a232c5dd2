' A WPF view model for a voucher history window. It opens GutscheineHistorie with itself as
' DataContext and gathers filter values: date range, search term, customer address number and a
' done/open choice. It hands these to a fresh clsDaten_Gutscheine_Historie query object exposed as
' Rows. Selecting a grid row copies that voucher's number, amount, done flag and branch into
' fields, which the payout, done-toggle and account-deposit actions then use, either through
' direct SQL on Kasse_Gutschriften or, when the offline flag is false, through GutscheinOnline
' first. Most actions end in GefundeneGutscheinAnzeigen, which rebuilds Rows and refreshes the
' transaction list held in objGutscheinGefunden.
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.Windows
Imports System.ComponentModel
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.WPF
Imports LibVariablesMain = Belletra.Basis.Variables.GlobalVar

Public Class clsUiGutschein_Historie
    Implements INotifyPropertyChanged

    Private m_Hauptform As clsUiKasseMain
    Private frmHistorie As GutscheineHistorie

    ''' <summary>
    ''' Filter flags set only by ArtSetzen (and ErledigtUndAktiv on first load);
    ''' GefundeneGutscheinAnzeigen passes them on as Rows.Erledigt and Rows.Erledigt2.
    ''' </summary>
    Private Property Erledigt As Boolean
    Private Property ErledigtUndAktiv As Boolean
    ''' <summary>
    ''' Done state of the currently selected voucher, read in GSDatenLesen; it decides whether
    ''' AktuellenGSAufErledigt sets or resets the flag, and it makes GSLöschen do nothing.
    ''' </summary>
    Private Property GutscheinErledigt As Boolean
    ''' <summary>
    ''' Created on first use in GutscheinVorgängeAnzeigen with a reference back to this object, then
    ''' reused for every refresh.
    ''' </summary>
    Public Property objGutscheinGefunden As clsUIGutschein_Historie_Vorgänge
    Public Property GSNummer As String
    Public Property GSBetrag As Double
    Public Property GutscheinVonFilialNr As Long

    ''' <summary>
    ''' Fixed value: the getter returns Visible in every case, and SichtBar_Evrovan below returns
    ''' Hidden in every case.
    ''' </summary>
    Public ReadOnly Property Sichtbar_Belletra As Visibility
        Get
            Dim Belletra As Boolean = True
            Return Visibility.Visible
        End Get
    End Property
    Public ReadOnly Property SichtBar_Evrovan As Visibility
        Get
            Dim Belletra As Boolean = False
            Return Visibility.Hidden
        End Get
    End Property

    Public Property DatumMitEingabe As Boolean
        Set(value As Boolean)
            m_DatumMitEingabe = value
            PropertyChanged("DatumMitEingabe")
        End Set
        Get
            Return m_DatumMitEingabe
        End Get
    End Property
    ''' <summary>
    ''' Unlike the other filter setters, changing the period immediately reruns the query through
    ''' GefundeneGutscheinAnzeigen.
    ''' </summary>
    Public Property Zeitraum As eZeitraum
        Set(value As eZeitraum)
            m_Zeitraum = value
            PropertyChanged("Zeitraum")
            GefundeneGutscheinAnzeigen()
        End Set
        Get
            Return m_Zeitraum
        End Get
    End Property
    Public Property AuswahlVonDatum As Date
        Set(value As Date)
            m_VonDatum = value
            PropertyChanged("AuswahlVonDatum")
        End Set
        Get
            Return m_VonDatum
        End Get
    End Property
    Public Property AuswahlBisDatum As Date
        Set(value As Date)
            m_BisDatum = value
            PropertyChanged("AuswahlBisDatum")
        End Set
        Get
            Return m_BisDatum
        End Get
    End Property
    Public Property SuchBegriff As String
        Set(value As String)
            m_SuchBegriff = value
            PropertyChanged("SuchBegriff")
        End Set
        Get
            Return m_SuchBegriff
        End Get
    End Property
    Public Property SuchBegriffFocusSetzen As Boolean
        Set(value As Boolean)
            _SuchBegriffFocusSetzen = value
            PropertyChanged("SuchBegriffFocusSetzen")
        End Set
        Get
            Return _SuchBegriffFocusSetzen
        End Get
    End Property
    Public Property Kassierer As Integer
        Set(value As Integer)
            _Kassierer = value
            PropertyChanged("Kassierer")
        End Set
        Get
            Return _Kassierer
        End Get
    End Property
    Public Property Rows As clsDaten_Gutscheine_Historie
        Set(value As clsDaten_Gutscheine_Historie)
            m_Rows = value
            PropertyChanged("Rows")
        End Set
        Get
            Return m_Rows
        End Get
    End Property
    Public Property Überschrift As String
        Set(value As String)
            m_Überschrift = value
            PropertyChanged("Überschrift")
        End Set
        Get
            Return m_Überschrift
        End Get
    End Property
    ''' <summary>
    ''' Setting the selection from the grid immediately loads the selected voucher's data through
    ''' GSDatenLesen, which also refreshes the transaction list.
    ''' </summary>
    Public Property SelectedItemList As Object
        Set(value As Object)
            m_SelectedItemList = value
            PropertyChanged("SeletedItmeList")
            GSDatenLesen()
        End Set
        Get
            Return m_SelectedItemList
        End Get
    End Property
    ''' <summary>
    ''' Font sizes are read from the global settings on every get and truncated to Integer with
    ''' CInt.
    ''' </summary>
    Public ReadOnly Property TextGroesse_Positionen_MinusZwei As Integer
        Get
            Return CInt(VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_MinusZwei)
        End Get
    End Property
    Public ReadOnly Property TextGroesse_Suchen As Integer
        Get
            Return CInt(VorgabenVerwalten.globalVorgaben.TextGroesse_Suchen)
        End Get
    End Property
    Public ReadOnly Property TextGroesse_Positionen As Integer
        Get
            Return CInt(VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen)
        End Get
    End Property

    ''' <summary>
    ''' The interface event is private under another name; callers raise it through the Friend
    ''' PropertyChanged sub with the property name as a string.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' -1 means no customer filter; ÜberschriftSetzen tests for -1, and Drucken passes any negative
    ''' value as 0.
    ''' </summary>
    Public Property AdrNummer As Integer = -1
    ''' <summary>
    ''' Only the first selected item is read. The calls are late-bound on Object, so each item must
    ''' expose Row.Item with these column names. NZ replaces database nulls with "" or 0. With no
    ''' selection only GSNummer is cleared; the other fields keep their old values, so the actions
    ''' check GSNummer before using them.
    ''' </summary>
    Private Sub GSDatenLesen()
        If Not SelectedItemList Is Nothing AndAlso SelectedItemList.Count > 0 Then
            GSNummer = UtilString.NZ(SelectedItemList(0).Row.Item("GutschriftNr"), "")
            GSBetrag = UtilDouble.NZ(SelectedItemList(0).Row.Item("Betrag"), 0)
            GutscheinErledigt = UtilBool.NZ(SelectedItemList(0).Row.Item("Erledigt"), 0)
            GutscheinVonFilialNr = UtilInt.NZ(SelectedItemList(0).ROw.Item("Filiale"), 0)
            GutscheinVorgängeAnzeigen()
        Else
            GSNummer = ""
            GutscheinVorgängeAnzeigen()
        End If
    End Sub
    Private adr As Adresse
    ''' <summary>
    ''' Opens the customer search and keeps the result in adr, which AktuellenGSAufErledigt and
    ''' ÜberschriftSetzen also read. With NurAdresseSuchen the method stops after the search without
    ''' changing AdrNummer or refreshing; the account deposit uses this path. If the search returns
    ''' Nothing, adr becomes Nothing and AdrNummer keeps its previous value.
    ''' </summary>
    Private Sub ExecDoAdresseSuchen(Optional NurAdresseSuchen As Boolean = False)
        adr = New Adresse
        adr = Adresse.Suchen(AdrGruppe.Kunde)
        If Not adr Is Nothing Then
            If NurAdresseSuchen = True Then
                Return
            End If
            AdrNummer = adr.Nummer
            GefundeneGutscheinAnzeigen()
        Else

        End If
    End Sub
    Private cmdAdresseZuordnen As UiDelegateCommand
    Public ReadOnly Property doAdresseSuchen As ICommand
        Get
            If cmdAdresseZuordnen Is Nothing Then
                cmdAdresseZuordnen = New UiDelegateCommand(AddressOf ExecDoAdresseSuchen)
            End If
            Return cmdAdresseZuordnen
        End Get
    End Property
    ''' <summary>
    ''' Requires a cashier and a selected voucher, checked in that order. A voucher already marked
    ''' done is silently left alone. Otherwise the "Löschen und auszahlen" button, answered as Yes,
    ''' redeems and pays out through clsDaten_Gutscheine and then refreshes the list.
    ''' </summary>
    Private Sub GSLöschen()
        If UtilInt.NumLeer(Kassierer) Then
            EvrovanWpfMsgBox.Show("Kasse", "GSLöschen", "Bitte wählen Sie einen Kassierer", "Kein Kassierer", "OK")
            Return
        End If
        If IsStringLeer(GSNummer) Then
            EvrovanWpfMsgBox.Show("Kasse", "GSLöschen", "Bitte wählen Sie einen Gutschein", "Kein Gutschein gewählt", "OK")
            Return
        End If
        If GutscheinErledigt Then
        Else
            If EvrovanWpfMsgBox.Show("Kasse", "GSLöschen", "Gutschein: " & GSNummer, "Gutschein löschen",
                                  "Löschen und auszahlen", "Abbrechen") = MessageBoxResult.Yes Then
                Dim Gutschein As New Daten.clsDaten_Gutscheine
                Gutschein.GutschriftNr = GSNummer
                ' In offline mode the branch number is sent as 0; otherwise the branch read from
                ' the selected row is used.
                If LibVariablesMain.Filialmodul_Gutschein_Offline = True Then
                    Gutschein.GutscheinVonFilialNr = 0
                Else
                    Gutschein.GutscheinVonFilialNr = GutscheinVonFilialNr
                End If

                ' The register number comes from the main form passed to the constructor, so
                ' m_Hauptform must be set before this command runs.
                Gutschein.GutscheinEinlösenUndAuszahlen(m_Hauptform.KassenNr, Kassierer)
                GefundeneGutscheinAnzeigen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the done flag of the selected voucher: an open voucher is set to done, a done
    ''' voucher is reset to open. OhneFrage skips the confirmation dialog. The list is refreshed at
    ''' the end even when the user cancels or the update fails.
    ''' </summary>
    Private Sub AktuellenGSAufErledigt(Optional OhneFrage As Boolean = False)
        If IsStringLeer(GSNummer) Then
            EvrovanWpfMsgBox.Show("Kasse", "GSLöschen", "Bitte wählen Sie einen Gutschein", "Kein Gutschein gewählt", "OK")
            Return
        End If

        If Not GutscheinErledigt Then
            If OhneFrage OrElse EvrovanWpfMsgBox.Show("Kasse", "GSErledigt", "Gutschein: " & GSNummer, "Gutschein abschließen",
                                                   "Auf erledigt setzen", "Abbrechen") = MessageBoxResult.Yes Then

                Dim strBem As String
                ' The remark records the source: with a customer found by search, e.g. AdrNummer
                ' 1234, it becomes "Kundenkonto: 1234", otherwise "In Historie".
                If Not adr Is Nothing Then
                    strBem = "Kundenkonto: " & AdrNummer
                Else
                    strBem = "In Historie"
                End If
                ' Offline: only the local row is updated, matched by voucher number, stamped with
                ' the current time and logged as critical.
                If LibVariablesMain.Filialmodul_Gutschein_Offline = True Then
                    SqlConnector.RunSql("UPDATE Kasse_Gutschriften Set Erledigt=1,Bemerkung='" & strBem & "',Eingelöst_Am= cast('" & Now.ToString() & "' as DateTime) WHERE Kasse_Gutschriften.GutschriftNr=" & CLng(GSNummer))
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein auf erledigt: " & GSNummer, ProgLog.Wichtigkeit.kritisch)
                Else
                    ' Online: GutscheinOnline.Update must return True before the local row, here
                    ' matched by number and branch, is updated. On False nothing local changes and
                    ' an error box is shown.
                    If Belletra.Basis.GutscheinOnline.Update(GutscheinVonFilialNr, GSNummer, GSBetrag, True, False, strBem, False) = True Then
                        SqlConnector.RunSql("UPDATE Kasse_Gutschriften Set Erledigt=1,Bemerkung='" & strBem & "',Eingelöst_Am= cast('" & Now.ToString() & "' as DateTime) WHERE Kasse_Gutschriften.GutschriftNr=" & CLng(GSNummer) & " AND Kasse_Gutschriften.Filiale=" & GutscheinVonFilialNr)
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein auf erledigt: " & GSNummer, ProgLog.Wichtigkeit.kritisch)
                    Else
                        EvrovanWpfMsgBox.Show("clsUiGutschein_Historie", "Gutschein bearbeiten", "Gutschein konnte nicht aktualisiert werden.", "Fehler beim bearbeiten des Gutscheins", "OK")
                    End If
                End If

            End If
        Else
            If OhneFrage OrElse EvrovanWpfMsgBox.Show("Kasse", "GSErledigt", "Gutschein: " & GSNummer, "Gutschein zurücksetzen",
                                                   "Auf nicht erledigt setzen", "Abbrechen") = MessageBoxResult.Yes Then

                ' Resetting clears only Erledigt; the remark and Eingelöst_Am stay as they were.
                ' In both modes the local statement matches by number alone.
                If LibVariablesMain.Filialmodul_Gutschein_Offline Then
                    SqlConnector.RunSql("UPDATE Kasse_Gutschriften Set Erledigt=0 WHERE Kasse_Gutschriften.GutschriftNr=" & CLng(GSNummer))
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein auf nicht erledigt: " & GSNummer, ProgLog.Wichtigkeit.kritisch)
                Else

                    If Belletra.Basis.GutscheinOnline.Update(GutscheinVonFilialNr, GSNummer, GSBetrag, False, False, "", False) = True Then
                        SqlConnector.RunSql("UPDATE Kasse_Gutschriften Set Erledigt=0 WHERE Kasse_Gutschriften.GutschriftNr=" & CLng(GSNummer))
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein auf nicht erledigt: " & GSNummer, ProgLog.Wichtigkeit.kritisch)
                    Else
                        EvrovanWpfMsgBox.Show("clsUiGutschein_Historie", "Gutschein bearbeiten", "Gutschein konnte nicht aktualisiert werden.", "Fehler beim bearbeiten des Gutscheins", "OK")
                    End If
                End If


            End If
        End If
        GefundeneGutscheinAnzeigen()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, runs only the customer search, logs the attempt, then books GSBetrag
    ''' to that customer's account. Only if the booking succeeds is the voucher toggled without a
    ''' second dialog. If the selected voucher is already done, that toggle takes the reset branch.
    ''' The log entry is written before the booking, whatever its result.
    ''' </summary>
    Private Sub ExecDoAufKontoEinzahlen()
        If GSNummer Is Nothing OrElse IsStringLeer(GSNummer) Then
            Return
        End If

        If EvrovanWpfMsgBox.Show("Kasse", "GSAUfKonto", "Gutschein auf Kundenkonto", "Restwert auf Konto", "Einzahlen", "Abbrechen") = MessageBoxResult.Yes Then
            ExecDoAdresseSuchen(True)

            If Not adr Is Nothing Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Gutschein auf Konto einzahlen: " & GSNummer, ProgLog.Wichtigkeit.kritisch)
                If DiverseFunktionen.GutscheinAufKundenKontoBuchen(adr.Nummer, adr.Gruppe, GSBetrag) Then
                    AktuellenGSAufErledigt(True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each command is created on first access and then reused, so every binding gets the same
    ''' instance.
    ''' </summary>
    Private cmddoGSLoeschen As UiDelegateCommand
    Public ReadOnly Property doGSLoeschen As ICommand
        Get
            If cmddoGSLoeschen Is Nothing Then
                cmddoGSLoeschen = New UiDelegateCommand(AddressOf GSLöschen)
            End If
            Return cmddoGSLoeschen
        End Get
    End Property
    Private cmdAufErledigtSetzen As UiDelegateCommand
    Public ReadOnly Property doAufErledigtSetzen As ICommand
        Get
            If cmdAufErledigtSetzen Is Nothing Then
                cmdAufErledigtSetzen = New UiDelegateCommand(AddressOf AktuellenGSAufErledigt)
            End If
            Return cmdAufErledigtSetzen
        End Get
    End Property
    Private cmdAufKontoEinzahlen As UiDelegateCommand
    Public ReadOnly Property doAufKontoEinzahlen As ICommand
        Get
            If cmdAufKontoEinzahlen Is Nothing Then
                cmdAufKontoEinzahlen = New UiDelegateCommand(AddressOf ExecDoAufKontoEinzahlen)
            End If
            Return cmdAufKontoEinzahlen
        End Get
    End Property

    ''' <summary>
    ''' Builds the print form from the local connection string and program paths. In online mode it
    ''' first maps the chosen list type to GutscheinErledigtEnum (Both, Ja, Nein) and calls
    ''' loadGutschriften for the selected date range before the print object is built. Offline mode
    ''' skips that load. Vorschau selects Preview instead of Print.
    ''' </summary>
    Private Sub Drucken(Optional Vorschau As Boolean = False)
        Dim frmAusdruck As New lorreZo.FormAusdrucke(Daten.Vorgabewerte.SqlConnector.ConnectionString)
        frmAusdruck.LokalerPfad = App.ProgPfad.LokalerPfad
        frmAusdruck.Datenpfad = App.ProgPfad.DatenPfad
        Dim objDruck As lorreZo.clsKasseGutscheinListeDruck
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline = False Then
            Dim z As Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum = Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Both
            Select Case m_DruckGutscheinArt
                Case lorreZo.GutscheinListenTyp.Both
                    z = Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Both
                Case lorreZo.GutscheinListenTyp.Erledigt
                    z = Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Ja
                Case lorreZo.GutscheinListenTyp.Offen
                    z = Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Nein
            End Select
            Belletra.Basis.GutscheinOnline.loadGutschriften(z, 0, "", "", VonDatum:=AuswahlVonDatum, BisDatum:=AuswahlBisDatum)
        End If

        ' A negative AdrNummer such as the default -1 is passed as 0.
        objDruck = New lorreZo.clsKasseGutscheinListeDruck(AuswahlVonDatum, AuswahlBisDatum, m_DruckGutscheinArt, SuchBegriff, IIf(AdrNummer < 0, 0, AdrNummer))
        If Vorschau = False Then
            frmAusdruck.Print(objDruck)
        Else
            frmAusdruck.Preview(objDruck)
        End If
    End Sub
    Private Sub ExecAufBelegVorschau()
        Drucken(True)
    End Sub
    Private cmdBelegVorschau As UiDelegateCommand
    Public ReadOnly Property doBelegVorschau As ICommand
        Get
            If cmdBelegVorschau Is Nothing Then
                cmdBelegVorschau = New UiDelegateCommand(AddressOf ExecAufBelegVorschau)
            End If
            Return cmdBelegVorschau
        End Get
    End Property
    Private Sub ExecAufBelegDrucken()
        Drucken()
    End Sub
    Private cmdBelegDrucken As UiDelegateCommand
    Public ReadOnly Property doBelegDrucken As ICommand
        Get
            If cmdBelegDrucken Is Nothing Then
                cmdBelegDrucken = New UiDelegateCommand(AddressOf ExecAufBelegDrucken)
            End If
            Return cmdBelegDrucken
        End Get
    End Property
    ''' <summary>
    ''' Maps the selector text to the filter flags and print type: "Alle" gives False/True/Both,
    ''' "Erledigte" gives True/True/Erledigt, "Aktive" gives False/False/Offen. Any other text
    ''' matches no case and leaves the flags and print type unchanged, but the list is still
    ''' refreshed.
    ''' </summary>
    Public Sub ArtSetzen(ByVal Art As String)
        Select Case Art
            Case "Alle"
                Erledigt = False
                ErledigtUndAktiv = True
                m_DruckGutscheinArt = lorreZo.GutscheinListenTyp.Both
            Case "Erledigte"
                Erledigt = True
                ErledigtUndAktiv = True
                m_DruckGutscheinArt = lorreZo.GutscheinListenTyp.Erledigt
            Case "Aktive"
                Erledigt = False
                ErledigtUndAktiv = False
                m_DruckGutscheinArt = lorreZo.GutscheinListenTyp.Offen
        End Select
        GefundeneGutscheinAnzeigen()
    End Sub
    Private m_DruckGutscheinArt As lorreZo.GutscheinListenTyp
    ''' <summary>
    ''' Builds the header; for example KassenNr 3 gives "Gutscheine von Kasse: 3". The customer's
    ''' SuchName is appended only when a customer filter is set and an address was found.
    ''' GefundeneGutscheinAnzeigen always passes -1, so the register part is not added there.
    ''' </summary>
    Private Sub ÜberschriftSetzen(Optional ByVal KassenNr As Integer = -1)
        Dim strÜberschrift As String = ""
        strÜberschrift = "Gutscheine "
        If KassenNr <> -1 Then
            strÜberschrift = strÜberschrift & "von Kasse: " & KassenNr
        End If
        If AdrNummer <> -1 AndAlso adr IsNot Nothing AndAlso Not IsStringLeer(adr.SuchName) Then
            strÜberschrift = strÜberschrift & "Kunde: " & adr.SuchName
        End If
        Überschrift = strÜberschrift
    End Sub
    Private Sub GutscheinVorgängeAnzeigen()
        If objGutscheinGefunden Is Nothing Then
            objGutscheinGefunden = New clsUIGutschein_Historie_Vorgänge(Me)
        End If
        objGutscheinGefunden.GS_VorgängeAnzeigen()
    End Sub
    ''' <summary>
    ''' The first call creates and shows the window. On the initial load it sets the period twice,
    ''' which reruns this method recursively; because frmHistorie is already assigned at that point,
    ''' no second window opens. It also sets ErledigtUndAktiv to True. Each call then replaces Rows
    ''' with a fresh query object, so no filter value from an earlier query carries over.
    ''' </summary>
    Public Sub GefundeneGutscheinAnzeigen(Optional KassenNr As Integer = -1)
        If frmHistorie Is Nothing Then
            frmHistorie = New GutscheineHistorie
            frmHistorie.DataContext = Me
            frmHistorie.Show()
            If BeimLaden Then
                DatumMitEingabe = True
                Zeitraum = eZeitraum.HeuteRückwärts
                Zeitraum = eZeitraum.ZeitAll
                BeimLaden = False
                ErledigtUndAktiv = True
            End If
        End If

        Rows = Nothing
        If Rows Is Nothing Then Rows = New Daten.clsDaten_Gutscheine_Historie
        Rows.KassenNr = KassenNr
        Rows.VonDatum = AuswahlVonDatum
        ' A Bis date at midnight is pushed to 23:59 of the same day so the whole day is included;
        ' an hour of 0 with minutes, e.g. 00:30, becomes 23:30. The adjusted value is written back
        ' to AuswahlBisDatum, and because its hour is then 23 a later call leaves it unchanged.
        If AuswahlBisDatum.Hour = 0 Then
            AuswahlBisDatum = AuswahlBisDatum.AddHours(23)
            If AuswahlBisDatum.Minute = 0 Then
                AuswahlBisDatum = AuswahlBisDatum.AddMinutes(59)
            End If
        End If
        Rows.BisDatum = AuswahlBisDatum
        Rows.AdrNummer = AdrNummer
        ' A numeric search term filters by voucher number, any other text by remark. An empty term
        ' sets number -1 and an empty remark.
        If Not IsStringLeer(SuchBegriff) Then
            If IsNumeric(SuchBegriff) Then
                Rows.GutschriftNr = SuchBegriff
            Else
                Rows.Bemerkung = SuchBegriff
            End If
        Else
            Rows.GutschriftNr = -1
            Rows.Bemerkung = ""
        End If
        Rows.Erledigt = Erledigt
        Rows.Erledigt2 = ErledigtUndAktiv
        ' The filters must all be set before this call, which hands them to the query object; the
        ' header and the transaction list are updated afterwards.
        Rows.Get_Gutscheine_Parameter()

        ÜberschriftSetzen(-1)
        GutscheinVorgängeAnzeigen()

    End Sub
    ''' <summary>
    ''' Called only from the constructor. BeimLaden makes the first GefundeneGutscheinAnzeigen apply
    ''' the startup period and filter; the window itself opens on that first call, not here.
    ''' </summary>
    Private Sub Init()
        SuchBegriff = ""
        BeimLaden = True
    End Sub
    Private m_DatumMitEingabe As Boolean = True
    Private m_Zeitraum As eZeitraum = eZeitraum.ZeitAll
    Private m_VonDatum As Date
    Private m_BisDatum As Date
    Private m_SuchBegriff As String
    Private _SuchBegriffFocusSetzen As Boolean
    Private _Kassierer As Integer
    Private m_Rows As clsDaten_Gutscheine_Historie
    ''' <summary>
    ''' Shown as the header until ÜberschriftSetzen runs for the first time.
    ''' </summary>
    Private m_Überschrift As String = "Gutscheine verwalten"
    Private m_SelectedItemList As Object


    ''' <summary>
    ''' The main form is kept for its KassenNr, which GSLöschen passes to the payout.
    ''' </summary>
    Public Sub New(ByVal m_Hauptform As clsUiKasseMain)
        Me.m_Hauptform = m_Hauptform
        Init()
    End Sub
    ''' <summary>
    ''' True from Init until the first window opening has applied the startup defaults.
    ''' </summary>
    Private BeimLaden As Boolean
End Class
