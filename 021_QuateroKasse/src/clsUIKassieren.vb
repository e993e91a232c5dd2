Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Controls
Imports System.Net.Mail
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF

''' <summary>
''' Nearly every public setter calls the PropertyChanged helper at the end of the class, so the
''' bound view follows each value change; a few members such as Rows and objEasyZVT raise no
''' notification.
''' </summary>
Public Class clsUIKassieren
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The owning main form supplies KassenNr, BelegNr, positions, document data and the mode. It
    ''' is assigned only in the constructor and is dereferenced by the ZahlungsBetrag and
    ''' RueckBetrag setters, so those setters must not run before construction is complete.
    ''' </summary>
    Private m_HauptForm As clsUiKasseMain

    Public Property LfdNr As Integer



    ''' <summary>
    ''' Index into Rows.Rows of the payment row that ZahlungSpeichern writes and that Escape
    ''' deletes; the shown code only ever assigns 0 to it.
    ''' </summary>
    Private m_AktuelleZeile_Zahlung
    ''' <summary>
    ''' Shortfall of the tendered amount against the amount due, kept positive.
    ''' RückgabeBetragErmitteln sets it and WeitereZahlungErfassen uses it as the amount of the
    ''' second payment row. The RueckBetrag setter does not touch it, so it survives a later
    ''' RueckBetrag = 0.
    ''' </summary>
    Private m_OffenerZahlungsbetrag As Double
    ''' <summary>
    ''' True while a second payment row exists. ZahlungSpeichern recomputes it from the row count,
    ''' and Escape in the amount field uses it to choose between dropping that row and cancelling
    ''' the whole payment.
    ''' </summary>
    Private m_WeitereZahlungVorhanden As Boolean = False

    Private m_LableZahlung As String
    ''' <summary>
    ''' Handed to BelegBuchen. KassierenStarten resets it to 0, which according to the comment there
    ''' means a remainder is booked on a newly created voucher.
    ''' </summary>
    Public Property RestAufGutscheinNummer As Integer = 0

    Private m_KassenSchubladeGeöffnet As Boolean = False

    ''' <summary>
    ''' False only while a payment is being entered. KassierenStarten and the shortfall dialog clear
    ''' it; finishing commands and F-keys in the amount field set it. While True, F1 to F6 and F9 do
    ''' nothing in doF_Tasten_Form, and Enter does not start the default EC payment.
    ''' </summary>
    Private KassierenIstAbgeschlossen As Boolean = True


    ''' <summary>
    ''' Text colours of the SMS and email buttons, kept as colour names for the binding; BonArtCheck
    ''' resets them and switches to Blue when the customer record holds a mobile number or email
    ''' address.
    ''' </summary>
    Private m_TextFarbeSMS As String = "Black"
    Private m_EmailTextBlinken As Boolean
    Private m_SMSTextBlinken As Boolean

    Public Property EmailTextBlinken As Boolean
        Get
            Return m_EmailTextBlinken
        End Get
        Set(value As Boolean)
            m_EmailTextBlinken = value
            PropertyChanged("EmailTextBlinken")
        End Set
    End Property
    Public Property SMSTextBlinken As Boolean
        Get
            Return m_SMSTextBlinken
        End Get
        Set(value As Boolean)
            m_SMSTextBlinken = value
            PropertyChanged("SMSTextBlinken")
        End Set
    End Property

    Public Property TextFarbeSMS As String
        Get
            Return m_TextFarbeSMS
        End Get
        Set(value As String)
            m_TextFarbeSMS = value
            PropertyChanged("TextFarbeSMS")
        End Set
    End Property
    Private m_TextFarbeEmail As String = "Black"
    Public Property TextFarbeEmail As String
        Get
            Return m_TextFarbeEmail
        End Get
        Set(value As String)
            m_TextFarbeEmail = value
            PropertyChanged("TextFarbeEmail")
        End Set
    End Property


    Public Property LableZahlung As String
        Get
            Return m_LableZahlung
        End Get

        Set(ByVal value As String)
            m_LableZahlung = value
            PropertyChanged("LableZahlung")
        End Set
    End Property

    ''' <summary>
    ''' Payment types offered to the view, loaded once from the global settings in the constructor.
    ''' </summary>
    Private m_colZahlungsArt As Microsoft.VisualBasic.Collection
    Public Property colZahlungsArt() As Microsoft.VisualBasic.Collection
        Get
            Return m_colZahlungsArt
        End Get

        Set(ByVal value As Microsoft.VisualBasic.Collection)
            m_colZahlungsArt = value
            PropertyChanged("colZahlungsArt")
        End Set

    End Property

    Private m_objEasyZVT As Quatero.Kasse.Daten.EasyZVT
    ''' <summary>
    ''' The terminal object is created lazily on first read and then reused, so values such as
    ''' KartenTyp, DruckText and Ergebnis from the last StarteTerminal call stay readable
    ''' afterwards.
    ''' </summary>
    Public Property objEasyZVT() As Quatero.Kasse.Daten.EasyZVT
        Get
            If (m_objEasyZVT Is Nothing) Then
                m_objEasyZVT = New Quatero.Kasse.Daten.EasyZVT
            End If
            Return m_objEasyZVT
        End Get
        Set(value As Quatero.Kasse.Daten.EasyZVT)
            m_objEasyZVT = value
        End Set
    End Property

    Private m_AdresseDrucken As Boolean
    ''' <summary>
    ''' When set to True and the document has no address yet, AdressePrüfen shows its dialog before
    ''' the notification is raised. KassierenStarten sets it to False at the start of each payment,
    ''' which shows no dialog.
    ''' </summary>
    Public Property AdresseDrucken As Boolean
        Get
            Return m_AdresseDrucken
        End Get
        Set(value As Boolean)
            m_AdresseDrucken = value
            If (value) Then
                AdressePrüfen("Bitte wählen Sie die Adresse für den Bon")
            End If
            PropertyChanged("AdresseDrucken")
        End Set
    End Property

    Private m_ErsteEingabe As Boolean

    ''' <summary>
    ''' Marks that the tendered amount field still holds its preset value. Only the change from True
    ''' to False opens the drawer through checkKasseAuf; KassierenStarten and GegebenNullen set it
    ''' back to True.
    ''' </summary>
    Public Property ErsteEingabe As Boolean
        Get
            ErsteEingabe = m_ErsteEingabe
        End Get

        Set(ByVal value As Boolean)
            If (m_ErsteEingabe = True And value = False) Then
                checkKasseAuf()
            End If


            m_ErsteEingabe = value

            PropertyChanged("ErsteEingabe")
        End Set
    End Property

    ''' <summary>
    ''' Both visibilities are read from the global settings on every get and raise no notification,
    ''' so a changed input mode only shows when the view reads the property again.
    ''' </summary>
    Public ReadOnly Property EingabeArt_ZahlenFeldVisibility As Visibility
        Get
            If globalVorgaben.KassierenEingabeArt = eGeldEingabeArt.Zahlenfeld Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If


        End Get
    End Property

    Public ReadOnly Property EingabeArt_GeldscheinVisibility As Visibility
        Get
            If globalVorgaben.KassierenEingabeArt = eGeldEingabeArt.Geldschein Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If


        End Get
    End Property

    ''' <summary>
    ''' Writing this index only selects the row; ZahlungSpeichern is what copies the current amounts
    ''' into Rows.Rows at this index.
    ''' </summary>
    Public Property AktuelleZeile_Zahlung As Integer
        Get
            Return m_AktuelleZeile_Zahlung
        End Get

        Set(ByVal value As Integer)
            m_AktuelleZeile_Zahlung = value
            PropertyChanged("AktuelleZeile_Zahlung")
        End Set
    End Property

    Private m_Rows As Quatero.Kasse.Daten.clsDaten_Zahlungen
    ''' <summary>
    ''' Payment rows of the current document, built with the main form's KassenNr and BelegNr.
    ''' NeuerVorgang(True) replaces the collection, and ZahlungRowBesetzen creates it only when it
    ''' is missing.
    ''' </summary>
    Public Property Rows As Quatero.Kasse.Daten.clsDaten_Zahlungen
        Get
            Return m_Rows
        End Get

        Set(ByVal value As Quatero.Kasse.Daten.clsDaten_Zahlungen)
            m_Rows = value
        End Set

    End Property
    ' Eigenschaften Kassieren - Ende


    Private m_FachBuchVisibility As Visibility

    Private m_TextFarbeSetzen_Bar As Media.SolidColorBrush

    ''' <summary>
    ''' Green marks the payment button of the current type and Black all others;
    ''' TextFarbeInit_Buttons sets all three brushes back to Black before one is turned Green.
    ''' </summary>
    Public Property TextFarbeSetzen_Bar As Media.SolidColorBrush
        Get
            Return m_TextFarbeSetzen_Bar
        End Get
        Set
            m_TextFarbeSetzen_Bar = Value
            PropertyChanged("TextFarbeSetzen_Bar")
        End Set


    End Property

    Private m_TextFarbeSetzen_EC As Media.SolidColorBrush
    Public Property TextFarbeSetzen_EC As Media.SolidColorBrush
        Get
            Return m_TextFarbeSetzen_EC
        End Get
        Set(value As Media.SolidColorBrush)
            m_TextFarbeSetzen_EC = value
            PropertyChanged("TextFarbeSetzen_EC")
        End Set

    End Property


    Private m_TextFarbeSetzen_Rechnung As Media.SolidColorBrush
    Public Property TextFarbeSetzen_Rechnung As Media.SolidColorBrush
        Get
            Return m_TextFarbeSetzen_Rechnung
        End Get
        Set(value As Media.SolidColorBrush)
            m_TextFarbeSetzen_Rechnung = value
            PropertyChanged("TextFarbeSetzen_Rechnung")
        End Set

    End Property


    ' --------- Zahlungsbutton Focus

    Private m_Focus_OhneBon_setzen As Boolean

    ''' <summary>
    ''' The three Focus_*_setzen flags are written by FocusBonWeg and FocusDruckenSetzen to place
    ''' keyboard focus on one of the finishing buttons.
    ''' </summary>
    Public Property Focus_OhneBon_setzen As Boolean
        Get
            Focus_OhneBon_setzen = m_Focus_OhneBon_setzen
        End Get
        Set(value As Boolean)
            m_Focus_OhneBon_setzen = value
            PropertyChanged("Focus_OhneBon_setzen")
        End Set

    End Property

    Private m_Focus_A4Bon_setzen As Boolean

    Public Property Focus_A4Bon_setzen As Boolean
        Get
            Focus_A4Bon_setzen = m_Focus_A4Bon_setzen
        End Get
        Set(value As Boolean)
            m_Focus_A4Bon_setzen = value
            PropertyChanged("Focus_A4Bon_setzen")
        End Set

    End Property

    Private m_Focus_MitBon_setzen As Boolean

    Public Property Focus_MitBon_setzen As Boolean
        Get
            Focus_MitBon_setzen = m_Focus_MitBon_setzen
        End Get
        Set(value As Boolean)
            m_Focus_MitBon_setzen = value
            PropertyChanged("Focus_MitBon_setzen")
        End Set

    End Property
    ' ZahlungsButton Focus - Ende

    Private m_FocusKundeBetrag As Boolean
    ''' <summary>
    ''' Callers set this False and then True, so a notification is raised even when it already was
    ''' True and the bound focus logic runs again.
    ''' </summary>
    Public Property FocusKundeBetrag As Boolean
        Get
            Return m_FocusKundeBetrag
        End Get
        Set(value As Boolean)
            m_FocusKundeBetrag = value
            PropertyChanged("FocusKundeBetrag")
        End Set
    End Property

    ' Zahlung Eigenschaften Kassieren 
    Private m_ZahlungEnabled As Boolean
    ''' <summary>
    ''' ZahlungsBetragBestimmen sets this to True only for an amount due above 0;
    ''' FocusInKundeBetragFeld then focuses a finishing button instead of the amount field.
    ''' </summary>
    Public Property ZahlungEnabled As Boolean
        Get
            Return m_ZahlungEnabled
        End Get

        Set(ByVal value As Boolean)
            m_ZahlungEnabled = value
            PropertyChanged("ZahlungEnabled")
        End Set
    End Property


    Public Property FachBuchVisibility As Visibility
        Get
            Return m_FachBuchVisibility
        End Get
        Set(value As Visibility)
            m_FachBuchVisibility = value
            PropertyChanged("FachBuchVisibility")
        End Set

    End Property

    Private m_ZahlungsBetrag As Double

    ''' <summary>
    ''' Normalised with SetNachkomma to two decimals, then sent to the customer display and copied
    ''' into the main form's LetzterZahlungsBetrag, so the main form must be set.
    ''' </summary>
    Public Property ZahlungsBetrag As Double
        Get
            Return m_ZahlungsBetrag
        End Get
        Set(ByVal value As Double)

            m_ZahlungsBetrag = UtilDouble.SetNachkomma(value, 2)
            PropertyChanged("ZahlungsBetrag")
            DiverseFunktionen.DisplayAnzeigen_Zahlung(UtilDouble.NZ(ZahlungsBetrag, 0))
            m_HauptForm.LetzterZahlungsBetrag = UtilDouble.NZ(ZahlungsBetrag, 0)
        End Set
    End Property
        ' Zahlung - Ende


    Private cmddoBelegeAddieren As UiDelegateCommand


    Public Sub ExecDoBelegeAddieren()
        m_HauptForm.BelegeAddierenFormÖffnen()
    End Sub


    ''' <summary>
    ''' The command is created on first read and cached, so the binding always gets the same
    ''' instance; the other do* command properties below follow the same pattern.
    ''' </summary>
    Public ReadOnly Property doBelegeAddieren As ICommand
        Get
            If cmddoBelegeAddieren Is Nothing Then
                cmddoBelegeAddieren = New UiDelegateCommand(AddressOf ExecDoBelegeAddieren)
            End If
            Return cmddoBelegeAddieren
        End Get

    End Property


    ''' <summary>
    ''' Both permissions are derived from the global settings on every read; Rechnung_Zugelassen is
    ''' the negation of RechnungSchreiben_HierVerbieten, with a missing value treated by
    ''' UtilBool.NZ.
    ''' </summary>
    Public ReadOnly Property Rechnung_Zugelassen As Boolean
        Get
            Return Not (UtilBool.NZ(globalVorgaben.RechnungSchreiben_HierVerbieten))
        End Get
    End Property

    Public ReadOnly Property EC_Zugelassen As Boolean


        Get
            Return UtilBool.NZ(globalVorgaben.Zahlung_EC_Zugelassen)
        End Get
    End Property

    Private m_ZahlungsArt As Integer
    Private m_isGegebenReadOnly As Boolean = True

    ''' <summary>
    ''' False means the tendered amount may be typed. ZahlungsArtGeändert first sets False and then
    ''' True for every case except voucher and cash; KassierenStarten decides it from the default
    ''' payment type.
    ''' </summary>
    Public Property isGegebenReadOnly As Boolean
        Get
            Return m_isGegebenReadOnly
        End Get
        Set(ByVal value As Boolean)
            m_isGegebenReadOnly = value
            PropertyChanged("isGegebenReadOnly")
        End Set
    End Property



    Private m_RueckBetrag As Double

    ' Zahlung Eigentschaften Kassieren - Ende
    ' Bücherscheck 
    Private m_KundeBetrag As Double
    ''' <summary>
    ''' Turns change on a book cheque into a voucher instead of cash. Example: cheque 25.00, amount
    ''' due 18.50, change 6.50; change becomes 0, the tendered amount is saved as 18.50, and a
    ''' voucher for 6.50 is created and announced.
    ''' </summary>
    Private Sub BücherscheckVerarbeiten()
        If (RueckBetrag > 0) Then
            Dim BetragGutschein As Double = RueckBetrag
            RueckBetrag = 0
            KundeBetrag = ZahlungsBetrag
            ZahlungSpeichern()
            m_HauptForm.objBelegeDaten.GustcheinBelegErstellen(BetragGutschein, "GS für Bücherscheck", eZahlungsArten.Büchercheck)
            EvrovanWpfMsgBox.Show("", "", "Es wurde ein Gustschein über: " & BetragGutschein.ToString() & " erzeugt", "Restbetrag Bücherscheck", "OK")

        End If

    End Sub

    ' Bücherscheck - Ende



    Public Property ZahlungsArt As Integer
        Get
            Return m_ZahlungsArt
        End Get
        Set(value As Integer)
            ' DarfWeiter decides whether the change notification for ZahlungsArt is raised at the
            ' end; only a refused delivery-note conversion sets it False.
            Dim DarfWeiter = True
            ' Writing the current value again runs none of the branches below, but the
            ' notification is still raised.
            If Not (m_ZahlungsArt = value) Then

                Select Case value
                    ' The field is written before the conversion so that booking inside the
                    ' conversion uses the new payment type. Neither case calls ZahlungSpeichern,
                    ' because the conversion books the whole document.
                    Case eZahlungsArten.Lieferung, eZahlungsArten.Rechnung
                        m_ZahlungsArt = value
                        Select Case m_ZahlungsArt
                            Case eZahlungsArten.Lieferung
                                DarfWeiter = ExecCmdZahlung_Lieferschein()
                            Case eZahlungsArten.Rechnung
                                VOrgangInRechnungWandeln()
                        End Select
                    Case Else

                        ' The row is saved once with the old type, then the type is switched and
                        ' saved again. Both flags are passed so ZahlungsArtGeändert treats the
                        ' type as changed but does not assign ZahlungsArt again, which would
                        ' re-enter this setter.
                        ZahlungSpeichern()
                        m_ZahlungsArt = value
                        ZahlungsArtGeändert(m_ZahlungsArt, True, True)
                        ZahlungSpeichern()

                        If value = eZahlungsArten.Maestro OrElse value = eZahlungsArten.Kredit OrElse value = eZahlungsArten.EC Then
                            ' On a failed or aborted terminal payment ZahlungAmTerminalAbgebrochen
                            ' is already True, so no further save happens, and ZahlungAbbrechen
                            ' deletes all payments of the document.
                            If TerminalZahlungStart() = False Then

                                Logging.Info(Logging.LibrasModul.POS, String.Format("EC Karten zahlung fehlerhaft (BelegNr={0}) -> Zahlung wird abgebrochen", m_HauptForm.BelegNr.ToString()))
                                ZahlungAbbrechen()
                            Else

                                ' When the register prints the terminal receipt and the result was
                                ' awaited, the third argument copies the terminal texts and
                                ' document number into the current payment row.
                                If globalVorgaben.EasyZVT_Konf_KasseDruck = True Then
                                    If globalVorgaben.EasyZVT_Installiert = True And globalVorgaben.EasyZVT_OhneWarten = False Then
                                        ZahlungSpeichern(False, False, True)
                                    End If
                                End If


                                ' The check runs only when the result was awaited, because
                                ' ECTerminalAnsprechen returns without evaluating the result when
                                ' EasyZVT_OhneWarten is set.
                                If globalVorgaben.EasyZVT_CheckKartentyp = True Then
                                    If globalVorgaben.EasyZVT_Installiert = True And globalVorgaben.EasyZVT_OhneWarten = False Then
                                        ' The code maps KartenTyp "5" and "2" to EC, "46" to
                                        ' Maestro, and "6", "8" and "10" to "13" to Kredit; other
                                        ' values keep the chosen type. Example: Kredit chosen and
                                        ' "46" reported offers a switch to Maestro, applied
                                        ' through the backing field and followed by a save.
                                        Select Case objEasyZVT.KartenTyp
                                            Case "5", "2"
                                                If Not m_ZahlungsArt = eZahlungsArten.EC Then
                                                    If EvrovanWpfMsgBox.Show("clsUIKassieren", "Zahlart weicht ab", "Achtung: Die gewählte Zahlungsart (" & (CType(ZahlungsArt, eZahlungsArten)).ToString() & ") weicht von dem Kartentyp (EC) ab. Soll die Zahlungsart auf EC gewechselt werden?", "Zahlart wechseln?", "Zahlart auf EC wechseln", "Zahlart " & (CType(ZahlungsArt, eZahlungsArten)).ToString() & " beibehalten", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, EvrovanWpfMsgBox.FocusedButton.Button1) = MsgBoxResult.Yes Then
                                                        Logging.Info(Logging.LibrasModul.POS, String.Format("EC Karten zahlung gelaufen - Kartentypprüfung aktiv - Zahlungsartwechsel von {0} auf {1} wird gestartet (BelegNr={2})", CType(ZahlungsArt, eZahlungsArten).ToString(), CType(eZahlungsArten.EC, eZahlungsArten).ToString(), m_HauptForm.BelegNr.ToString()))
                                                        m_ZahlungsArt = eZahlungsArten.EC
                                                        ZahlungsArtGeändert(m_ZahlungsArt, True, True)
                                                        ZahlungSpeichern()
                                                    End If

                                                End If

                                            Case "46"
                                                If Not m_ZahlungsArt = eZahlungsArten.Maestro Then
                                                    If EvrovanWpfMsgBox.Show("clsUIKassieren", "Zahlart weicht ab", "Achtung: Die gewählte Zahlungsart (" & (CType(ZahlungsArt, eZahlungsArten)).ToString() & ") weicht von dem Kartentyp (Maestro) ab. Soll die Zahlungsart auf Maestro gewechselt werden?", "Zahlart wechseln?", "Zahlart auf Maestro wechseln", "Zahlart " & (CType(ZahlungsArt, eZahlungsArten)).ToString() & " beibehalten", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, EvrovanWpfMsgBox.FocusedButton.Button1) = MsgBoxResult.Yes Then
                                                        Logging.Info(Logging.LibrasModul.POS, String.Format("EC Karten zahlung gelaufen - Kartentypprüfung aktiv - Zahlungsartwechsel von {0} auf {1} wird gestartet (BelegNr={2})", CType(ZahlungsArt, eZahlungsArten).ToString(), CType(eZahlungsArten.Maestro, eZahlungsArten).ToString(), m_HauptForm.BelegNr.ToString()))
                                                        m_ZahlungsArt = eZahlungsArten.Maestro
                                                        ZahlungsArtGeändert(m_ZahlungsArt, True, True)
                                                        ZahlungSpeichern()
                                                    End If

                                                End If

                                            Case "6", "10", "11", "12", "13", "8"
                                                If Not m_ZahlungsArt = eZahlungsArten.Kredit Then
                                                    If EvrovanWpfMsgBox.Show("clsUIKassieren", "Zahlart weicht ab", "Achtung: Die gewählte Zahlungsart (" & (CType(ZahlungsArt, eZahlungsArten)).ToString() & ") weicht von dem Kartentyp (Kreditkarte - " & objEasyZVT.KartenTypText & ") ab. Soll die Zahlungsart auf Kreditkarte gewechselt werden?", "Zahlart wechseln?", "Zahlart auf Kreditkarte wechseln", "Zahlart " & (CType(ZahlungsArt, eZahlungsArten)).ToString() & " beibehalten", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, EvrovanWpfMsgBox.FocusedButton.Button1) = MsgBoxResult.Yes Then
                                                        Logging.Info(Logging.LibrasModul.POS, String.Format("EC Karten zahlung gelaufen - Kartentypprüfung aktiv - Zahlungsartwechsel von {0} auf {1} wird gestartet (BelegNr={2})", CType(ZahlungsArt, eZahlungsArten).ToString(), CType(eZahlungsArten.Kredit, eZahlungsArten).ToString(), m_HauptForm.BelegNr.ToString()))
                                                        m_ZahlungsArt = eZahlungsArten.Kredit
                                                        ZahlungsArtGeändert(m_ZahlungsArt, True, True)
                                                        ZahlungSpeichern()
                                                    End If

                                                End If

                                        End Select

                                    End If
                                End If
                            End If

                        End If
                End Select
            End If

            ' Suppressed only when the delivery-note conversion was refused or failed; by then
            ' ZahlungAbbrechen has already run.
            If (DarfWeiter) Then PropertyChanged("ZahlungsArt")


        End Set
    End Property



    ''' <summary>
    ''' Tendered amount minus amount due, so a negative value is a shortfall. Each write is copied
    ''' into the main form's LetzterRückgabeBetrag.
    ''' </summary>
    Public Property RueckBetrag As Double
        Get
            Return m_RueckBetrag

        End Get
        Set(ByVal value As Double)
            m_RueckBetrag = value
            m_HauptForm.LetzterRückgabeBetrag = UtilDouble.NZ(RueckBetrag, 0)
            PropertyChanged("RueckBetrag")
        End Set
    End Property

    Private BetragVonKundeGeändertUndNochNichtVerarbeitet As Boolean = False

    Public Property KundeBetrag As Double
        Get
            Return m_KundeBetrag

        End Get
        Set(ByVal value As Double)
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
            ' A negative tendered amount is accepted only when the amount due is negative as well,
            ' as with a refund. Example: due -12.00 and tendered -12.00 gives change 0; due 10.00
            ' and tendered -5 cancels the payment.
            If (UtilDouble.NZ(value) < 0 And UtilDouble.NZ(ZahlungsBetrag) >= 0) Then
                EvrovanWpfMsgBox.Show("", "", "Es wurde eine negativer Zahlungsbetrag einegeben - Vorgang wird abgebrochen", "Ungültige Zahlung", "OK")
                ZahlungAbbrechen()
            Else

                m_KundeBetrag = value

                RückgabeBetragErmitteln()
            End If

            ' The display update and the notification run in both branches, so after a cancel the
            ' view still shows the tendered amount that was already stored.
            DiverseFunktionen.DisplayAnzeigen_Gegeben(KundeBetrag, RueckBetrag)
            PropertyChanged("KundeBetrag")
        End Set

    End Property

    Public Property KundeBetragFeldInForm As Windows.Forms.TextBox
    ''' <summary>
    ''' Example: due 42.30 and tendered 50.00 gives change 7.70 and a shortfall of 0; tendered 20.00
    ''' gives change -22.30 and m_OffenerZahlungsbetrag 22.30, the amount a second payment row will
    ''' take.
    ''' </summary>
    Private Sub RückgabeBetragErmitteln()
        ' Wird beim Zahlungsvorgang ausgelöst, wenn die Zahlung per Bar erfolgt, Betrag wird angezeigt der zurückgegeben werden kann
        RueckBetrag = UtilDouble.NZ(KundeBetrag, 0) - UtilDouble.NZ(ZahlungsBetrag, 0)
        m_OffenerZahlungsbetrag = 0
        If RueckBetrag < 0 Then m_OffenerZahlungsbetrag = UtilDouble.NZ(RueckBetrag, 0) * -1
    End Sub

    ''' <summary>
    ''' Keyboard handler of the tendered amount field. Escape steps back, Enter or Tab confirms the
    ''' amount, F-keys close the input before doF_Tasten_Form acts, and numpad digits mark the input
    ''' as not yet confirmed.
    ''' </summary>
    Public Sub KundeBetrag_KeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Escape Then

            ' With a second payment row, Escape resets its button colour, deletes that row and
            ' returns to a single payment; otherwise it cancels the whole payment through
            ' ExeccmdZahlungZurück.
            If m_WeitereZahlungVorhanden AndAlso AktuelleZeile_Zahlung >= 0 Then

                If Rows.Rows(AktuelleZeile_Zahlung).ZahlungsArt = eZahlungsArten.Bar Then
                    TextFarbeSetzen_Bar = Media.Brushes.Black
                ElseIf Rows.Rows(AktuelleZeile_Zahlung).ZahlungsArt = eZahlungsArten.EC Then
                    TextFarbeSetzen_EC = Media.Brushes.Black
                End If

                Rows.Rows(AktuelleZeile_Zahlung).Löschen()
                m_WeitereZahlungVorhanden = False
                LableZahlung = "Zahlung 1 von 1 -> ESC Abbruch"

            Else
                ExeccmdZahlungZurück()
            End If

            BetragVonKundeGeändertUndNochNichtVerarbeitet = False

        ElseIf e.Key = Key.Return Or e.Key = Key.Tab Then
            ' Handled stops Tab from moving focus, so the confirmation logic below decides where
            ' focus goes.
            e.Handled = True
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
            ' Eingabe -> Enter in Betrag ist gedrückt worden
            If (FocusKundeBetrag = True) Then
                FocusKundeBetrag = False
                FocusKundeBetrag = True
            End If

            RückgabeBetragErmitteln()
            checkKasseAuf()

            ' With no shortfall, focus moves to the default finishing button. Otherwise the row is
            ' saved with its negative change, and the finishing steps later detect RueckBetrag
            ' below 0 and offer a second payment.
            If (RueckBetrag >= 0) Then

                FocusDruckenSetzen()

            Else
                ZahlungSpeichern()
            End If

            BetragVonKundeGeändertUndNochNichtVerarbeitet = False

            ' After confirming an amount, a default type of EC starts the EC payment at once if EC
            ' is allowed, no electronic payment has run yet and the payment is still open.
            If globalVorgaben.DefaultZahlart > 0 Then
                If ElektronischeZahlungGelaufen = False And Not KassierenIstAbgeschlossen = True Then
                    If globalVorgaben.Zahlung_EC_Zugelassen = True Then
                        If globalVorgaben.DefaultZahlart = eZahlungsArten.EC Then
                            ExecCmdZahlung_EC()
                        End If

                    End If

                End If

            End If

        ElseIf e.Key = Key.F7 Or e.Key = Key.F8 Or e.Key = Key.F9 Or e.Key = Key.F11 Or e.Key = Key.F12 Or e.Key = Key.F10 Or (e.SystemKey = Key.F10) Then
            ' The payment counts as closed before doF_Tasten_Form handles the same key, so a later
            ' automatic EC start from Enter no longer fires.
            KassierenIstAbgeschlossen = True
            If globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss Kassenvorgang Key " & e.Key & " - SystemKey " & e.SystemKey, ProgLog.Wichtigkeit.unkritisch)
            checkKasseAuf()


            If (FocusKundeBetrag = True) Then
                FocusKundeBetrag = False
                FocusKundeBetrag = True
            End If


        Else
            System.Diagnostics.Debug.Print(e.Key)
            ' Only numpad digits and the comma key mark the amount as unconfirmed; other keys are
            ' just written to the debug output.
            If e.Key >= Key.NumPad0 And e.Key <= Key.NumPad9 Or e.Key = Key.OemComma Then BetragVonKundeGeändertUndNochNichtVerarbeitet = True

        End If
    End Sub

    ''' <summary>
    ''' Clears all focus flags, including the amount field, so that the flag set next raises a real
    ''' change.
    ''' </summary>
    Private Shadows Sub FocusBonWeg()
        FocusKundeBetrag = False
        Focus_OhneBon_setzen = False

        Focus_MitBon_setzen = False
        Focus_A4Bon_setzen = False

    End Sub
    ''' <summary>
    ''' DefaultBeleg falls back to 1 when unset. Values 1 and 4 focus the receipt button and 5 the
    ''' no-receipt button; all other values leave every flag cleared after FocusBonWeg.
    ''' </summary>
    Private Sub FocusDruckenSetzen()
        FocusBonWeg()

        Select Case UtilInt.NZ(globalVorgaben.DefaultBeleg, 1)
            Case 1 'Mit Bon
                Focus_MitBon_setzen = True
            Case 2 'A4 Bon
                Focus_A4Bon_setzen = False
            Case 4 'Mit Bon
                Focus_MitBon_setzen = True
            Case 5 'Ohne Bon
                Focus_OhneBon_setzen = True

        End Select

    End Sub

    ''' <summary>
    ''' With nothing to pay or refund, the tendered amount is pointless, so focus goes to the
    ''' finishing buttons instead of the amount field.
    ''' </summary>
    Private Sub FocusInKundeBetragFeld()
        If ZahlungEnabled = False Then
            FocusDruckenSetzen()
        Else
            FocusKundeBetrag = False
            FocusKundeBetrag = True
        End If
    End Sub

    ''' <summary>
    ''' Handles a tendered amount below the amount due. Under ElektronischeUmsätzeNachMWST no split
    ''' is offered: the amount is reset to the full sum and input reopens. Otherwise the operator
    ''' may add a second payment. False means callers revert to the previous payment type.
    ''' </summary>
    Private Function KundenBetragZuKlein_WeitereZahlung(Optional ByVal BüscherScheckZahlung As Boolean = False) As Boolean

        If globalVorgaben.ElektronischeUmsätzeNachMWST = True Then
            EvrovanMsgBox.Show("Der Zahlungsbetrag reicht nicht aus, bitte anpassen")
            KundeBetrag = ZahlungsBetrag
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            FocusInKundeBetragFeld()

            Return False
        End If

        Dim objret = EvrovanMsgBox.Show("Der Zahlungsbetrag reicht nicht aus. Möchten Sie eine zusätzliche Zahlungsart erfassen", EvrovanMsgBoxStyle.ButtonYesNo, "Zusätzliche Zahlung", "Betrag korrigieren", "Zahlung reicht nicht aus")
        If (objret = MsgBoxResult.Yes) Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            WeitereZahlungErfassen(False, BüscherScheckZahlung)
            Return True
        Else
            FocusInKundeBetragFeld()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Creates the payment row collection only when it is missing and points the current index at
    ''' its first row; an existing collection is left as it is.
    ''' </summary>
    Public Sub ZahlungRowBesetzen()

        If (Rows Is Nothing) Then
            Rows = New Quatero.Kasse.Daten.clsDaten_Zahlungen(m_HauptForm.KassenNr, m_HauptForm.BelegNr)
            AktuelleZeile_Zahlung = 0

        End If

    End Sub

    ''' <summary>
    ''' NeuerBeleg True discards any previous payment rows of the document; False keeps them and
    ''' only adds one through NeueZahlung. Errors are shown and reported as False.
    ''' </summary>
    Public Function NeuerVorgang(NeuerBeleg As Boolean) As Boolean
        Dim lret As Boolean = True
        Try
            If NeuerBeleg Then
                Rows = New Quatero.Kasse.Daten.clsDaten_Zahlungen(m_HauptForm.KassenNr, m_HauptForm.BelegNr)
                AktuelleZeile_Zahlung = 0
            Else
                If Rows Is Nothing Then
                    ' ZahlungRowBesetzen resets the index to 0, so the current index is kept and
                    ' restored around it.
                    Dim li As Integer = AktuelleZeile_Zahlung
                    ZahlungRowBesetzen()
                    AktuelleZeile_Zahlung = li
                End If
            End If

            Rows.NeueZahlung(Nothing, NeuerBeleg)


        Catch ex As Exception
            lret = False
            MsgBox(ex.ToString)
        End Try
        Return lret

    End Function

    ''' <summary>
    ''' Closes the current row and opens a second one for the shortfall. For a book cheque the row
    ''' records the tendered amount as its payment amount. Otherwise only the change is zeroed, and
    ''' with Speichern False the payment type is not written.
    ''' </summary>
    Private Sub WeitereZahlungErfassen(Optional ByVal Speichern As Boolean = True, Optional BücherScheckZahlung As Boolean = False)
        Dim ZahlungsArtMerken As eZahlungsArten
        ' 1. Zeile wird gesichert
        ' 2. Erste Zeile wird vorbelegt mit allen ANzuege
        ' 3. Zweite Zeile wird mit Restbetrag angezeigt
        Dim intOffeneZahlungsbetrag As Double = RueckBetrag

        If BücherScheckZahlung = True Then
            ZahlungsBetrag = KundeBetrag
            RueckBetrag = 0
            ZahlungSpeichern()
        Else
            RueckBetrag = 0

            If Speichern Then
                ZahlungSpeichern()
            Else
                ZahlungSpeichern(, True)
            End If

            End If



        ZahlungsArtMerken = ZahlungsArt

        NeuerVorgang(False)

        AktuelleZeile_Zahlung = 0


        ' A voucher type is not carried over to the second row; 0 is assigned through the
        ' ZahlungsArt setter instead.
        If ZahlungsArtMerken = eZahlungsArten.Gutschein Then
            ZahlungsArt = 0
        Else

            ZahlungsArt = ZahlungsArtMerken

        End If

        ' Example: due 42.30 and tendered 20.00 in cash leaves m_OffenerZahlungsbetrag 22.30, so
        ' the second row shows 22.30 due, 22.30 tendered and change 0.
        ZahlungsBetrag = m_OffenerZahlungsbetrag
        KundeBetrag = ZahlungsBetrag
        RueckBetrag = 0
        LableZahlung = "Zahlung 2 von 2 -> ESC Abbruch"
        m_WeitereZahlungVorhanden = True

        FocusInKundeBetragFeld()

    End Sub

#Region "Funktionstasten f1-f12 Kassieren"

    ''' <summary>
    ''' Form-level function keys, active only in payment mode. F1 to F6 and F9 work only while the
    ''' payment is open and their type is allowed; F7, F8, F10, F11, F12, Escape and Enter always
    ''' act.
    ''' </summary>
    Public Sub doF_Tasten_Form(sender As Object, e As KeyEventArgs)


        If m_HauptForm.KassenModus = clsUiKasseMain.eModus.Kassieren Then

            If e.Key = Key.F1 And KassierenIstAbgeschlossen = False Then
                e.Handled = True
                ExecCmdZahlung_Bar()
                e.Handled = True
            ElseIf e.Key = Key.F5 And KassierenIstAbgeschlossen = False Then
                ' F5 drücken
                If globalVorgaben.Zahlung_Maestro_Zugelassen = True Then
                    ExecCmdZahlung_Maestro()
                    e.Handled = True
                End If
            ElseIf e.Key = Key.F4 And KassierenIstAbgeschlossen = False Then
                ' F4 drücken
                If globalVorgaben.Zahlung_Kredit_Zugelassen = True Then
                    ExecCmdZahlung_Kredit()
                    e.Handled = True
                End If

            ElseIf e.Key = Key.F2 And KassierenIstAbgeschlossen = False Then
                ' F2 drücken
                If globalVorgaben.Zahlung_EC_Zugelassen = True Then
                    ExecCmdZahlung_EC()
                    e.Handled = True
                End If

            ElseIf e.Key = Key.F3 And KassierenIstAbgeschlossen = False Then
                ' F3 drücken
                If UtilBool.NZ(globalVorgaben.RechnungSchreiben_HierVerbieten) = False Then
                    VOrgangInRechnungWandeln()
                    e.Handled = True
                End If
            ElseIf e.Key = Key.F6 And KassierenIstAbgeschlossen = False Then
                ExecDoBelegeAddieren()
                e.Handled = True
            ElseIf e.Key = Key.F9 And KassierenIstAbgeschlossen = False Then

                ExeccmdFertig_GrosserBon()
                e.Handled = True
            ElseIf e.Key = Key.F10 Or (e.SystemKey = Key.F10) Then
                ExeccmdFertig_Fachbuch()

                e.Handled = True
            ElseIf e.Key = Key.F7 Then

                ExeccmdFertig_EmailBon()
                e.Handled = True
            ElseIf e.Key = Key.F8 Then
                ExeccmdFertig_SMSBon()
                e.Handled = True

            ElseIf e.Key = Key.F11 Then

                ExeccmdFertig_OhneBon()
                e.Handled = True


            ElseIf e.Key = Key.F12 Then
                e.Handled = True
                checkKasseAuf()
                ExeccmdFertig_MitBon()


            ElseIf e.Key = Key.Escape Then
                ZahlungAbbrechen()
                e.Handled = True

            ElseIf e.Key = Key.Enter Then

                ' Enter opens the drawer without the checks in checkKasseAuf, but still at most
                ' once per transaction.
                doKasseAuf()
                e.Handled = True

            End If
        End If
    End Sub

    Private Sub doKasseAuf()
        If m_KassenSchubladeGeöffnet = False Then
            DiverseFunktionen.KassenSchubladeÖffnen()
            m_KassenSchubladeGeöffnet = True
        End If

    End Sub

    ''' <summary>
    ''' Takes the sum from the positions and compares it with the sum on screen; a gap above 0.05
    ''' either way aborts. Example: 20.04 against 20.00 passes; 20.10 against 20.00 fails.
    ''' ZahlungEnabled is True only for a positive amount.
    ''' </summary>
    Private Function ZahlungsBetragBestimmen() As Boolean
        Dim lret As Boolean = True
        Try
            If Not m_HauptForm.objPositionen.Rows Is Nothing Then
                ZahlungsBetrag = m_HauptForm.objPositionen.Rows.Get_BelegSumme()

            End If
            If (m_HauptForm.objPositionen.AnzeigeBelegSumme <> ZahlungsBetrag) Then
                If ZahlungsBetrag - m_HauptForm.objPositionen.AnzeigeBelegSumme > 0.05 OrElse ZahlungsBetrag - m_HauptForm.objPositionen.AnzeigeBelegSumme < -0.05 Then
                    EvrovanWpfMsgBox.Show(Nothing, Nothing, "Bei der Ermittlung des Zahlungsbetrages ist es zu einer Unstimmigkeit gekommen, Zahlungsvorgang wird abgebrochen, bitte erneut durchführen", "Zahlungsbetrag ermitteln fehlgeschlagen", "Bitte noch mal auf 'F8 Bezahlen' klicken")
                    lret = False
                End If


            End If

            ZahlungEnabled = (UtilDouble.NZ(ZahlungsBetrag, 0) > 0)

        Catch ex As Exception
            MsgBox(ex.ToString)
            lret = False
        End Try

        Return lret

    End Function

    ''' <summary>
    ''' Does nothing when the document already has an address. An empty message starts address
    ''' assignment at once with False; otherwise the message is shown and assignment starts with
    ''' True only on Yes. Returns False only after an exception.
    ''' </summary>
    Private Function AdressePrüfen(strMeldung As String) As Boolean
        ' -> die Meldung wird als Info ausgegeben und gibt später die Anweisung an de Kunden weiter

        Try
            If Not m_HauptForm.BelegHatSchonAdresse() Then

                If UtilString.IsStringLeer(strMeldung) Then
                    m_HauptForm.ExecdoAdresseZuordnen(False)
                Else
                    If EvrovanWpfMsgBox.Show("Kasse", "Kassieren", strMeldung, "Keine Adresse gewählt", "Adresse auswählen", "Abbrechen") = MsgBoxResult.Yes Then
                        m_HauptForm.ExecdoAdresseZuordnen(True)
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Example: with AdrGrenzBetrag unset the limit falls back to 150, so an amount due of 150.00
    ''' asks for an address and 149.99 does not. BetragAufMinusPruefen runs whenever the document
    ''' still has no address afterwards.
    ''' </summary>
    Private Sub BetragsHöheChecken()
        ' Adresse wird abgefragt, wenn Betrag > Grenzbetrag
        If m_HauptForm.BelegHatSchonAdresse() = False And UtilDouble.NZ(ZahlungsBetrag, 0) >= UtilDouble.NZ(globalVorgaben.AdrGrenzBetrag, 150) Then
            AdressePrüfen("Damit die Quittung steuerlich abgesetzt werden kann, muss der Name des Kunden auf der Quittung stehen.")
        End If
        If m_HauptForm.BelegHatSchonAdresse() = False Then
            m_HauptForm.BetragAufMinusPruefen()
        End If
    End Sub

    Private Property MehrereGSVorhanden As Boolean
    ''' <summary>
    ''' Errors while counting vouchers are shown and leave MehrereGSVorhanden unchanged;
    ''' KassierenStarten sets it to False just before calling this.
    ''' </summary>
    Private Sub MehrerGSimVorgangVorhandenPrüfen()
        Try
            MehrereGSVorhanden = m_HauptForm.objPositionen.Rows.MehrereGSInVorgang()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

    Private m_ElektronischeZahlungGelaufen As Boolean = False

    ''' <summary>
    ''' Once True, switching the payment type and cancelling the payment are refused;
    ''' KassierenStarten resets it for each new payment.
    ''' </summary>
    Public Property ElektronischeZahlungGelaufen As Boolean

        Get
            Return m_ElektronischeZahlungGelaufen
        End Get


        Set(value As Boolean)
            m_ElektronischeZahlungGelaufen = value
            PropertyChanged("ElektronischeZahlungGelaufen")
        End Set
    End Property


    ''' <summary>
    ''' Entry point of the payment step. Missing initials or a lone voucher position return control
    ''' to the main form. Otherwise the flags are reset, the amount is fixed, the first payment row
    ''' is saved with a preselected type, the drawer may open, and several vouchers lead to a choice
    ''' of the target voucher.
    ''' </summary>
    Public Sub KassierenStarten()

        Try
            If m_HauptForm.SichtBar_Initialien = System.Windows.Visibility.Visible AndAlso m_HauptForm.InitialenSindLeer Then
                EvrovanWpfMsgBox.Show("Kasse", "Initialien", "Bitte geben Sie Ihr Mitarbeiterkürzel ein", "Initialien fehlen", "OK")

                m_HauptForm.BezahltWurdeGeklickt = False
                m_HauptForm.StornoWurdeGeklickt = False
                m_HauptForm.FunktionsButtonsEnabled = True
                m_HauptForm.DoInitialienFocusSetzen()

                Exit Sub
            End If


            If Not m_HauptForm.objPositionen Is Nothing Then

                If Not m_HauptForm.objPositionen.SelektierteZeile Is Nothing Then
                    ' The selected position is saved before the amount is read, so its latest
                    ' edits are included in the sum.
                    m_HauptForm.objPositionen.SelektierteZeile.Speichern()
                End If

            End If

            If Not m_HauptForm.objPositionen Is Nothing Then

                ' A document whose only position has VorgangsArt 4 is refused with the message
                ' that a voucher cannot be booked without an article.
                If m_HauptForm.objPositionen.Rows.Rows.Count = 1 AndAlso m_HauptForm.objPositionen.Rows.Rows(0).VorgangsArt = CDbl(4) Then
                    EvrovanWpfMsgBox.ShowSimple("Sie können einen Gutschein nicht ohne einen Artikel buchen. Um einen Gutschein auszuzahlen, gehen Sie bitte auf Gutscheine-Übersicht in der Menüleiste", "Vorgang so nicht möglich", "OK")

                    m_HauptForm.BezahltWurdeGeklickt = False
                    m_HauptForm.StornoWurdeGeklickt = False
                    m_HauptForm.FunktionsButtonsEnabled = True
                    Exit Sub


                End If

            End If


            ' Flags left over from an earlier payment are cleared here, including an aborted
            ' terminal payment that would otherwise block every ZahlungSpeichern call.
            ElektronischeZahlungGelaufen = False

            ZahlungAmTerminalAbgebrochen = False

            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
            AdresseDrucken = False
            BelegFertig = False
            BelegbuchenOK = False
            KassierenIstAbgeschlossen = False
            m_HauptForm.KassenModus = clsUiKasseMain.eModus.Kassieren


            If ZahlungsBetragBestimmen() = False Then
                m_HauptForm.BezahltWurdeGeklickt = False
                m_HauptForm.StornoWurdeGeklickt = False

                ' Abbruch
                Exit Sub
            End If

            BonArtCheck()
            ' NeuerVorgang(True) runs after BonArtCheck, so the contact data is loaded for the
            ' document row before the payment rows are rebuilt.
            NeuerVorgang(True)

            ' BetragsHöheChecken may assign an address that changes the customer discount; only
            ' then is the amount read again. Example: discount 0 before and 5 after gives a second
            ' ZahlungsBetragBestimmen call, whose result is not checked.
            Dim DisountOld As Double
            DisountOld = m_HauptForm.KundenRabatt

            BetragsHöheChecken()

            If Not m_HauptForm.KundenRabatt = DisountOld Then
                ZahlungsBetragBestimmen()

            End If

            MehrereGSVorhanden = False
            If ZahlungsBetrag < 0 Then
                MehrerGSimVorgangVorhandenPrüfen()
            End If

            ' Panels for articles, parked documents, search and main function keys are hidden, and
            ' positions are locked, while the payment panel is shown.
            m_HauptForm.Artikel_DetailsAnzeigenVisibility = Visibility.Hidden
            m_HauptForm.GeparkteVisibility = Visibility.Hidden

            m_HauptForm.EinAusButtonsEnabled = False

            m_HauptForm.objArtikelGefunden.Artikel_GefundenVisibility = Visibility.Hidden
            m_HauptForm.objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility = Visibility.Hidden

            m_HauptForm.Haupt_F_TastenVisibility = Visibility.Hidden


            m_HauptForm.PositionenEnabled = False

            m_HauptForm.SuchenVisibility = Visibility.Hidden


            m_WeitereZahlungVorhanden = False
            m_HauptForm.ZahlungVisibility = Visibility.Visible

            TextFarbeInit_Buttons()
            ' Zahlungsart vorbelegen
            AktuelleZeile_Zahlung = 0

            If (globalVorgaben.DefaultZahlart > 0) Then

                m_ZahlungsArt = globalVorgaben.DefaultZahlart
                Select Case m_ZahlungsArt
                    Case eZahlungsArten.Bar, eZahlungsArten.Gutschein
                        isGegebenReadOnly = False
                    Case Else
                        isGegebenReadOnly = True
                End Select
                PropertyChanged("ZahlungsArt")
                ' Setzen Farbe Button
                If ZahlungsArt = eZahlungsArten.Bar Then
                    TextFarbeSetzen_Bar = Media.Brushes.Green
                ElseIf ZahlungsArt = eZahlungsArten.EC Then
                    TextFarbeSetzen_EC = Media.Brushes.Green
                End If

            Else
                ' Without a default, 0 is assigned through the setter, and the cash button is
                ' marked Green.
                ZahlungsArt = 0
                isGegebenReadOnly = False
                TextFarbeSetzen_Bar = Media.Brushes.Green
            End If

            ' Tendered amount equals the amount due, so the change starts at 0 and the first row
            ' is saved in a consistent state.
            KundeBetrag = ZahlungsBetrag
            RueckBetrag = 0
            ErsteEingabe = True
            ZahlungSpeichern()

            LableZahlung = "Zahlung 1 von 1 -> ESC Abbruch"

            DiverseFunktionen.DisplayAnzeigen_Zahlung(UtilDouble.NZ(ZahlungsBetrag, 0))

            FocusInKundeBetragFeld()


            ' Kasse auf
            If Not globalVorgaben.BeiZahlungAuf OrElse (ZahlungsBetrag < 0 AndAlso Not m_HauptForm.AktiverGutscheinWurdeEingefügt) Then
                If m_KassenSchubladeGeöffnet = False Then
                    DiverseFunktionen.KassenSchubladeÖffnen()
                    m_KassenSchubladeGeöffnet = True
                End If

            End If

            ' RestAufGutscheinNummer -> Wenn Restbetrag entsteht, wird ein Gutschein über den Restbetrag erstellt:
            ' (If RestAufGutschein = 0,Neuen Gutschein erstellen... sonst Restbetrag auf RestAufGutschein buchen
            RestAufGutscheinNummer = 0
            ' With several vouchers and no new voucher for remainders, the payment panel is
            ' replaced by the voucher list, where the operator picks the voucher for the
            ' remainder.
            If MehrereGSVorhanden = True AndAlso globalVorgaben.NeuerGSBeiRest = False Then
                EvrovanMsgBox.Show("Bitte wählen sie den Gutschein, auf welchen der Restbetrag gutgeschrieben werden soll", EvrovanMsgBoxStyle.PictureInformation, "OK", "", "Kasse", "Kassieren_MehrereGS", "Mehrere Gutscheine im Vorgang")

                m_HauptForm.objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility = Visibility.Visible
                m_HauptForm.objGutschein_Vorgang_Gefunden.GefundeneGutscheinAnzeigen()
                m_HauptForm.ZahlungVisibility = m_HauptForm.AnzeigeAusblenden

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Applies the UI consequences of choosing Art: button colours, whether the tendered amount is
    ''' editable, and the shortfall dialog. Without ZahlungsArtWurdegesetzt it also assigns
    ''' ZahlungsArt through the setter, which for card types starts the terminal.
    ''' </summary>
    Private Sub ZahlungsArtGeändert(Art As eZahlungsArten, Optional ZahlungsArtWurdegesetzt As Boolean = False, Optional ZahlungsArtHatSichGeändert As Boolean = False)

        ' Compared before any assignment below. The ZahlungsArt setter passes
        ' ZahlungsArtHatSichGeändert, because there the field already equals Art and this
        ' comparison alone would be False.
        Dim BetragVeraendert = CBool(Not (Art = ZahlungsArt))
        Dim ZahlungsArtAlt As eZahlungsArten = ZahlungsArt
        isGegebenReadOnly = False

        If ZahlungsArtHatSichGeändert = True Then BetragVeraendert = True
        Select Case Art
            Case eZahlungsArten.Gutschein
                If BetragVeraendert = True Then

                    TextFarbeInit_Buttons()

                End If

            Case eZahlungsArten.Bar

                If Not ZahlungsArtWurdegesetzt Then
                    ZahlungsArt = 0
                End If
                ' Wurde gesetzt oder hat sich verändert ?
                If BetragVeraendert = True Then


                    ' With a shortfall, the cash button turns Green and a second payment is
                    ' offered; if the operator declines, the previous type and Black colour are
                    ' restored.
                    If RueckBetrag < 0 Then
                        TextFarbeSetzen_Bar = Media.Brushes.Green
                        If KundenBetragZuKlein_WeitereZahlung() = False Then
                            ZahlungsArt = ZahlungsArtAlt
                            TextFarbeSetzen_Bar = Media.Brushes.Black
                        End If

                    Else
                        TextFarbeInit_Buttons()
                        TextFarbeSetzen_Bar = Media.Brushes.Green
                    End If
                Else ' War vorher gesetzt
                    TextFarbeInit_Buttons()
                    TextFarbeSetzen_Bar = Media.Brushes.Green
                    FocusInKundeBetragFeld()

                End If


            ' Same flow as cash, except the tendered amount is read-only and the type assigned is
            ' EC rather than 0.
            Case eZahlungsArten.EC
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then ZahlungsArt = eZahlungsArten.EC
                If BetragVeraendert = True Then

                    If RueckBetrag < 0 Then

                        TextFarbeSetzen_EC = Media.Brushes.Green
                        If Not KundenBetragZuKlein_WeitereZahlung() Then
                            ZahlungsArt = ZahlungsArtAlt
                            TextFarbeSetzen_EC = Media.Brushes.Black
                        End If


                    Else
                        TextFarbeInit_Buttons()
                        TextFarbeSetzen_EC = Media.Brushes.Green
                        FocusInKundeBetragFeld()
                    End If

                Else

                    TextFarbeInit_Buttons()
                    TextFarbeSetzen_EC = Media.Brushes.Green
                    FocusInKundeBetragFeld()

                End If
            ' Invoice only updates the colours here; the conversion itself runs in
            ' VOrgangInRechnungWandeln.
            Case eZahlungsArten.Rechnung ' Rechnung
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then
                    ZahlungsArt = eZahlungsArten.Rechnung
                End If
                TextFarbeInit_Buttons()
                TextFarbeSetzen_Rechnung = Media.Brushes.Green


            Case eZahlungsArten.Lieferung
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then ZahlungsArt = eZahlungsArten.Lieferung
                TextFarbeInit_Buttons()
            Case eZahlungsArten.Geldkarte
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then ZahlungsArt = eZahlungsArten.Geldkarte
                TextFarbeInit_Buttons()
            ' Credit and Maestro follow the EC flow but never colour a button Green, because only
            ' cash, EC and invoice have colour properties.
            Case eZahlungsArten.Kredit
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then ZahlungsArt = eZahlungsArten.Kredit
                If BetragVeraendert = True Then

                    If RueckBetrag < 0 Then

                        If Not KundenBetragZuKlein_WeitereZahlung() Then
                            ZahlungsArt = ZahlungsArtAlt

                        End If


                    Else
                        TextFarbeInit_Buttons()

                    End If

                Else

                    FocusInKundeBetragFeld()

                End If

            Case eZahlungsArten.Maestro
                isGegebenReadOnly = True
                If Not ZahlungsArtWurdegesetzt Then ZahlungsArt = eZahlungsArten.Maestro
                If BetragVeraendert = True Then

                    If RueckBetrag < 0 Then

                        If Not KundenBetragZuKlein_WeitereZahlung() Then
                            ZahlungsArt = ZahlungsArtAlt

                        End If

                    Else
                        TextFarbeInit_Buttons()

                    End If
                Else

                    FocusInKundeBetragFeld()

                End If

        End Select

    End Sub


    ''' <summary>
    ''' Sets the tendered amount to 0, so the change becomes minus the amount due, and returns to
    ''' the amount field with ErsteEingabe True again.
    ''' </summary>
    Public Sub GegebenNullen()
        KundeBetrag = 0

        ErsteEingabe = True

        FocusInKundeBetragFeld()
    End Sub

    Public Sub ExecCmdZahlung_Bar()

        ' Once a terminal payment has completed, switching to cash is refused so the recorded card
        ' payment stays as it is.
        If ElektronischeZahlungGelaufen = False Then
            ZahlungsArtGeändert(eZahlungsArten.Bar)
            ZahlungSpeichern()
        Else
            EvrovanMsgBox.Show("Die Zahlart kann nicht gewechselt werden, weil die Zahlung bereits durchgeführt worden ist.")
        End If


    End Sub

    ''' <summary>
    ''' True after a failed or aborted terminal payment; ZahlungSpeichern then exits at once until
    ''' TerminalZahlungStart or KassierenStarten clears it.
    ''' </summary>
    Private Property ZahlungAmTerminalAbgebrochen As Boolean = False

    ''' <summary>
    ''' Without an installed terminal this returns True and no device is contacted; the card type is
    ''' then only recorded.
    ''' </summary>
    Private Function TerminalZahlungStart() As Boolean

        Dim lret As Boolean = True

        ZahlungAmTerminalAbgebrochen = False

        If globalVorgaben.EasyZVT_Installiert = True Then
            If Not ECTerminalAnsprechen() Then
                lret = False
                ZahlungAmTerminalAbgebrochen = True
            End If
        End If

        Return lret
    End Function

    ''' <summary>
    ''' Runs after a card type was chosen. On success the row is saved, the amount counts as
    ''' confirmed, and an installed terminal marks the payment as done. With BonDruckNachEC the
    ''' receipt is printed at once.
    ''' </summary>
    Private Sub NachElektronischerZahlung()

        If ZahlungAmTerminalAbgebrochen = False Then
            ZahlungSpeichern() ' Würd Negativ gespeichert - dann zurücksetzen
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
            If globalVorgaben.EasyZVT_Installiert = True Then
                ElektronischeZahlungGelaufen = True
            End If

            If globalVorgaben.BonDruckNachEC = True Then
                Logging.Info(Logging.LibrasModul.POS, String.Format("EC Karten zahlung gelaufen -> BonDruckNachEC aktiv -> Bondruck wird ausgeführt (BelegNr={0})", m_HauptForm.BelegNr.ToString()))
                ExeccmdFertig_MitBon()
            End If

        Else
            ElektronischeZahlungGelaufen = False
        End If

    End Sub


    Public Sub ExecCmdZahlung_Maestro()

        If ElektronischeZahlungGelaufen = False Then
            ' Assigning Maestro through ZahlungsArtGeändert reaches the ZahlungsArt setter, which
            ' starts the terminal; NachElektronischerZahlung then evaluates the result.
            ZahlungsArtGeändert(eZahlungsArten.Maestro, , )
            NachElektronischerZahlung()
        Else
            EvrovanMsgBox.Show("Die Zahlart kann nicht gewechselt werden, weil die Zahlung bereits durchgeführt worden ist.")
        End If


    End Sub

    Public Sub ExecCmdZahlung_Kredit()

        If ElektronischeZahlungGelaufen = False Then
            ZahlungsArtGeändert(eZahlungsArten.Kredit, , )
            NachElektronischerZahlung()
        Else
            EvrovanMsgBox.Show("Die Zahlart kann nicht gewechselt werden, weil die Zahlung bereits durchgeführt worden ist.")
        End If


    End Sub

    ''' <summary>
    ''' Money card and direct debit do not use the terminal path: the type is applied, the row saved
    ''' and the amount marked as confirmed.
    ''' </summary>
    Public Sub ExecCmdZahlung_GeldKarte()


        If ElektronischeZahlungGelaufen = False Then

            ZahlungsArtGeändert(eZahlungsArten.Geldkarte)
            ZahlungSpeichern()
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
        Else
            EvrovanMsgBox.Show("Die Zahlart kann nicht gewechselt werden, weil die Zahlung bereits durchgeführt worden ist.")
        End If
    End Sub
    Public Sub ExecCmdZahlung_Lastschrift()

        If ElektronischeZahlungGelaufen = False Then

            ZahlungsArtGeändert(eZahlungsArten.Lastschrift)
            ZahlungSpeichern()
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
        Else
            EvrovanMsgBox.Show("Die Zahlart kann nicht gewechselt werden, weil die Zahlung bereits durchgeführt worden ist.")
        End If

    End Sub
    Public Sub ExecCmdZahlung_EC()

        If ElektronischeZahlungGelaufen = False Then
            If globalVorgaben.EasyZVT_Installiert = True Then
                ' The backing field is cleared without the setter, so the later assignment of EC
                ' is compared against 0 and runs the terminal path even when EC was preselected as
                ' default.
                m_ZahlungsArt = 0 ' Kommt im Ergebnis wieder hoch
            End If

            ZahlungsArtGeändert(eZahlungsArten.EC)
            NachElektronischerZahlung()

        Else
            MsgBox("Die EC Zahlung wurde bereits durchgeführt. Bei Fehler bitte Zahlung verlassen und neu einleiten.")
        End If


        ' 1. Betrag wird angezeigt
        ' 2. Rückgabe Bestätigung oder Fehler


    End Sub

    ''' <summary>
    ''' Converts the cash transaction into an invoice. After confirmation the document is booked
    ''' once, the first document row's address goes to the conversion, and on success the cash
    ''' document is reversed and the register fully reset. Declining restores EC or cash.
    ''' </summary>
    Public Sub VOrgangInRechnungWandeln()

        If (globalVorgaben.RechnungSchreiben_HierVerbieten = True) Then
            EvrovanWpfMsgBox.Show("Kasse", "RG Wandeln", "An diesem Rechner dürfen keine Rechnungen erzeugt werden. Zahlungsvorgang wird abgebrochen", "Rechnung darf nicht erzeugt werden", "OK")
            ZahlungAbbrechen()

        Else
            If m_HauptForm.KassenModus = clsUiKasseMain.eModus.Kassieren Then

                If EvrovanMsgBox.Show("Soll der aktuelle Vorgang in eine Rechnung gewandelt werden", EvrovanMsgBoxStyle.PictureExclamation, "In Rechnung wandeln", "Abbrechen", "Kasse", "VorgangInRechnung", "Kassenvorgang wandeln") = MsgBoxResult.Yes Then

                    If Rows IsNot Nothing Then Rows.GoBD_Daten_Schreiben()


                    ' The empty message makes AdressePrüfen start address assignment without
                    ' asking first.
                    AdressePrüfen("")
                    Dim objAuftrag As Regie_Interface
                    objAuftrag = New Quatero.Kasse.Daten.Regie_Interface(m_HauptForm.KassenNr, m_HauptForm.BelegNr)
                    objAuftrag.AdrNummer = m_HauptForm.objBelegeDaten.Rows(0).AdrNummer
                    objAuftrag.AdrGruppe = m_HauptForm.objBelegeDaten.Rows(0).AdrGruppe


                    ' BelegbuchenOK prevents a second booking when the document was already booked
                    ' earlier in this payment.
                    If (BelegbuchenOK = False) Then
                        BelegbuchenOK = m_HauptForm.objPositionen.Rows.BelegBuchen(m_HauptForm.KassenNr, m_HauptForm.BelegNr, ZahlungsArt, ZahlungsBetrag, RueckBetrag, True, UtilInt.NZ(RestAufGutscheinNummer), True)
                    End If

                    If objAuftrag.KassenvorgangInRechnungWandeln() = True Then
                        m_HauptForm.BezahltWurdeGeklickt = False
                        m_HauptForm.StornoWurdeGeklickt = False
                        BezahlteBestellVorgängeFreigeben()
                        ' After a successful conversion the cash transaction is reversed, so the
                        ' sale appears only in the invoice.
                        m_HauptForm.objF_Tasten_Verarbeiten.ExecStornoVorgang(False, False, True, True)
                        toDoKassierenFertig(True)
                        frmCtrls.KassenFensterNachVorne()

                    Else
                        EvrovanWpfMsgBox.Show("Kasse", "RG wandeln", "Beim wandeln in eine Rechnung ist es zu einem Fehler gekommen. Zahlungsvorgang wird abgebrochen - bitte erneut versuchen", "Rechnung wurde nicht korret erzeugt", "OK")
                        ZahlungAbbrechen()
                    End If

                Else
                    If ElektronischeZahlungGelaufen = True Then
                        ZahlungsArtGeändert(eZahlungsArten.EC)
                    Else
                        ZahlungsArtGeändert(eZahlungsArten.Bar)
                    End If


                End If
            End If
        End If

    End Sub

    Public Sub ExecCmdZahlung_Rechnung()
        ' 1. Normalen Beleg in Rechnung umwandeln
        VOrgangInRechnungWandeln()
    End Sub

    ''' <summary>
    ''' True only when every position is an invoice or article line. Example: one article and one
    ''' voucher line gives a count of 1, so no delivery note.
    ''' </summary>
    Private Function CheckPositionenFürLS() As Boolean

        Return (UtilInt.NZ(SqlConnector.DCount("VorgangsArt", "KassenVorgänge", "KassenNr=" & m_HauptForm.KassenNr & " AND BelegNr=" & m_HauptForm.BelegNr & " AND Vorgangsart<>" & clsDaten_Vorgänge.eVorgangsArt.Rechnung & " AND Vorgangsart<>" & clsDaten_Vorgänge.eVorgangsArt.Artikel), 0) = 0)

    End Function
    ''' <summary>
    ''' Returns False when the conversion is forbidden, blocked by other positions or failed, each
    ''' after ZahlungAbbrechen; the ZahlungsArt setter then raises no notification. Declining the
    ''' question returns True.
    ''' </summary>
    Public Function ExecCmdZahlung_Lieferschein() As Boolean
        If (globalVorgaben.RechnungSchreiben_HierVerbieten = True) Then
            EvrovanWpfMsgBox.Show("Kasse", "LS Wandeln", "An diesem Rechner dürfen keine Lieferscheine erzeugt werden. Zahlungsvorgang wird abgebrochen", "Lieferschein darf nicht erzeugt werden", "OK")
            ZahlungAbbrechen()
            Return False
        Else
            If m_HauptForm.KassenModus = clsUiKasseMain.eModus.Kassieren Then
                If CheckPositionenFürLS() = False Then

                    EvrovanMsgBox.Show("Im aktuellen Kassenvorgang wurden Positionen gefunden, die nicht in einen Lieferschein gewandelt werden können", EvrovanMsgBoxStyle.ButtonOKOnly, "OK")
                    ZahlungAbbrechen()
                    Return False
                End If

                If EvrovanMsgBox.Show("Soll der aktuelle Vorgang in einen Lieferschein gewandelt werden", EvrovanMsgBoxStyle.PictureExclamation, "In LS wandeln", "Abbrechen", "Kasse", "VorgangInLS", "Kassenvorgang wandeln") = MsgBoxResult.Yes Then

                    If Rows IsNot Nothing Then Rows.GoBD_Daten_Schreiben()

                    AdressePrüfen("")
                    Dim objAuftrag As Regie_Interface
                    objAuftrag = New Quatero.Kasse.Daten.Regie_Interface(m_HauptForm.KassenNr, m_HauptForm.BelegNr)
                    objAuftrag.AdrNummer = m_HauptForm.objBelegeDaten.Rows(0).AdrNummer
                    objAuftrag.AdrGruppe = m_HauptForm.objBelegeDaten.Rows(0).AdrGruppe

                    If (BelegbuchenOK = False) Then
                        BelegbuchenOK = m_HauptForm.objPositionen.Rows.BelegBuchen(m_HauptForm.KassenNr, m_HauptForm.BelegNr, ZahlungsArt, ZahlungsBetrag, RueckBetrag, True, UtilInt.NZ(RestAufGutscheinNummer), True)
                    End If

                    If objAuftrag.KassenvorgangInLieferscheinWandeln() = True Then
                        m_HauptForm.BezahltWurdeGeklickt = False
                        m_HauptForm.StornoWurdeGeklickt = False
                        m_HauptForm.objF_Tasten_Verarbeiten.ExecStornoVorgang(False, False, True, True)
                        toDoKassierenFertig(True)
                        frmCtrls.KassenFensterNachVorne()
                    Else
                        EvrovanWpfMsgBox.Show("Kasse", "LS wandeln", "Beim wandeln in einen Lieferschein ist es zu einem Fehler gekommen. Zahlungsvorgang wird abgebrochen - bitte erneut versuchen", "Lieferschein wurde nicht korret erzeugt", "OK")

                        ZahlungAbbrechen()
                        Return False
                    End If
                Else
                    If ElektronischeZahlungGelaufen = True Then
                        ZahlungsArtGeändert(eZahlungsArten.EC)
                    Else
                        ZahlungsArtGeändert(eZahlungsArten.Bar)
                    End If


                End If
            End If
        End If
        Return True

    End Function

    Private cmdGegeben_Nullen As UiDelegateCommand


    Public ReadOnly Property doGegebenNullen As ICommand
        Get
            If cmdGegeben_Nullen Is Nothing Then
                cmdGegeben_Nullen = New UiDelegateCommand(AddressOf GegebenNullen)
            End If
            Return cmdGegeben_Nullen
        End Get

    End Property

    Dim cmdZahlung_Rechnung As UiDelegateCommand
    Public ReadOnly Property doZahlung_Rechnung As ICommand
        Get
            If cmdZahlung_Rechnung Is Nothing Then
                cmdZahlung_Rechnung = New UiDelegateCommand(AddressOf ExecCmdZahlung_Rechnung)
            End If
            Return cmdZahlung_Rechnung
        End Get

    End Property

    Dim cmdZahlung_EC As UiDelegateCommand
    Public ReadOnly Property doZahlung_EC As ICommand
        Get
            If cmdZahlung_EC Is Nothing Then
                cmdZahlung_EC = New UiDelegateCommand(AddressOf ExecCmdZahlung_EC)
            End If
            Return cmdZahlung_EC
        End Get

    End Property

    Dim cmdZahlung_Bar As UiDelegateCommand
    Public ReadOnly Property doZahlung_Bar As ICommand
        Get
            If cmdZahlung_Bar Is Nothing Then
                cmdZahlung_Bar = New UiDelegateCommand(AddressOf ExecCmdZahlung_Bar)
            End If
            Return cmdZahlung_Bar
        End Get

    End Property


    ''' <summary>
    ''' Copies amount, type, change and tendered amount into the current row and saves it; the first
    ''' row is saved together with the document data. FinalesSpeichern asks to confirm multiple
    ''' payments, and answering No cancels them.
    ''' </summary>
    Private Sub ZahlungSpeichern(Optional FinalesSpeichern As Boolean = False, Optional ZahlungsArtNichtSpeichern As Boolean = False, Optional EasyZvtÜbernehmen As Boolean = False)
        Try

            ' After an aborted terminal payment nothing is written, so no row records a card
            ' payment that did not happen.
            If (ZahlungAmTerminalAbgebrochen = True) Then
                Exit Sub
            End If

            If Rows Is Nothing Then
                MsgBox("Die Zahlung konnte nicht gespeichert werden, Zeile nicht besetzt. Bitte Support anrufen")
                Exit Sub
            End If
            If Rows.Rows.Count = 0 Then
                NeuerVorgang(True)
            End If

            ' A document with more than one payment row counts as split; the first row is saved
            ' with this information.
            m_WeitereZahlungVorhanden = UtilInt.NZ(Rows.Rows.Count, 0) > 1


            Rows.Rows(AktuelleZeile_Zahlung).ZahlungsBetrag = ZahlungsBetrag
            If (ZahlungsArtNichtSpeichern = False) Then
                Rows.Rows(AktuelleZeile_Zahlung).ZahlungsArt = ZahlungsArt
            End If
            Rows.Rows(AktuelleZeile_Zahlung).RückgabeBetrag = RueckBetrag
            Rows.Rows(AktuelleZeile_Zahlung).ÜbergabeBetrag = KundeBetrag

            If EasyZvtÜbernehmen = True Then
                Rows.Rows(AktuelleZeile_Zahlung).Easyzvt_Drucktext = objEasyZVT.DruckText
                ' An empty second print text marks the merchant receipt as optional for this row.
                If (UtilString.IsStringLeer(objEasyZVT.DruckText2)) Then
                    Rows.Rows(AktuelleZeile_Zahlung).Easyzvt_HaendlerbelegOptional = True
                End If
                Rows.Rows(AktuelleZeile_Zahlung).Easyzvt_Haendlerbeleg = objEasyZVT.HaendlerBeleg
                Rows.Rows(AktuelleZeile_Zahlung).Easyzvt_BelegNr = objEasyZVT.EasyzvtBelegNr
            End If

            If AktuelleZeile_Zahlung = 0 AndAlso Not m_HauptForm.objBelegeDaten Is Nothing AndAlso Not m_HauptForm.objBelegeDaten.Rows Is Nothing Then

                Rows.Rows(AktuelleZeile_Zahlung).Speichern(m_HauptForm.objBelegeDaten, m_WeitereZahlungVorhanden)

            Else
                Rows.Rows(AktuelleZeile_Zahlung).Speichern(Nothing, False)
            End If

            If FinalesSpeichern = True Then
                If Rows.MehrereZahlungenVorhanden = True Then
                    If EvrovanWpfMsgBox.Show("Kasse", "Mehrere Zahlungen Warnung", "Mehrer Zahlungen beim aktuellen Vorgang erkannt.", "Mehrere Zahlungen in Vorgang", "JA - Vorgang hat mehrer Zahlungen", "NEIN -Zahlungen stornieren und neu erfassen", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2) = MsgBoxResult.Yes Then

                    Else
                        ZahlungAbbrechen()
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    'Bon: Vorherige Zahlung bereits geprüft - ab hier ist die Zahlung schon erfasst und wird ausgewertet
    ' BelegDrucken einumdn einen Beleg erstellen insbesondere eine Zahlungsübersicht - Bei Zahlung mehrer Artikel Bezeichnung -> Mehrere Artikel
    Private Function BelegDrucken(DruckArt As Quatero.Kasse.Daten.Bon.DruckArt, Fachbuch As Boolean, Optional A4Bon As Boolean = False, Optional AdresseImmerDrucken As Boolean = False, Optional EmailAdresse As MailAddress = Nothing, Optional SMSNummer As String = "") As Boolean
        Try
            Dim objBon As New Quatero.Kasse.Daten.Bon(m_HauptForm.KassenNr, m_HauptForm.BelegNr, Fachbuch, A4Bon, AdresseImmerDrucken)

            ' A copy is added when Kopie is on globally, or when QuittungKopieBeiTele is on and
            ' the type is EC, Kredit or Maestro.
            If globalVorgaben.Kopie = True OrElse ((ZahlungsArt = eZahlungsArten.EC AndAlso globalVorgaben.QuittungKopieBeiTele) OrElse (ZahlungsArt = eZahlungsArten.Kredit AndAlso globalVorgaben.QuittungKopieBeiTele) OrElse (ZahlungsArt = eZahlungsArten.Maestro AndAlso globalVorgaben.QuittungKopieBeiTele)) Then
                objBon.MitKopie = True
            End If

            objBon.Drucken(DruckArt, EmailAdresse, SMSNummer)
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function


    Private Property BelegFertig As Boolean = False


    ''' <summary>
    ''' A4 receipt: asks for an address first, then runs the common finishing order and prints with
    ''' A4Bon True.
    ''' </summary>
    Public Sub ExeccmdFertig_GrosserBon()

        If BelegFertig Then Exit Sub
        BelegFertig = True

        KassierenIstAbgeschlossen = True
        checkKasseAuf()

        ZahlungSpeichern(True)
        AdressePrüfen("Bitte Adresse für großen Bon auswählen")

        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False

            Exit Sub
        End If

        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If BelegDrucken(Daten.Bon.DruckArt.Drucken, False, True) Then
            toDoKassierenFertig()
        End If
    End Sub
    ''' <summary>
    ''' Contact data cached by BonArtCheck; the SMS and email commands may also fill them from a
    ''' manual input box.
    ''' </summary>
    Private Handy As String = ""
    Private email As String = ""
    Private BonAusgabeArt As Daten.Vorgabewerte.BonAusgabeArtKunde

    ''' <summary>
    ''' Reads mobile number, email and receipt preference of the document's address, colours the
    ''' buttons Blue when contact data exists and sets the blink flags. An exception is ignored and
    ''' keeps whatever was set before it.
    ''' </summary>
    Private Sub BonArtCheck()
        Try


            Handy = ""
            email = ""
            BonAusgabeArt = Daten.Vorgabewerte.BonAusgabeArtKunde.Null

            TextFarbeEmail = "BLACK"
            TextFarbeSMS = "BLACK"
            SMSTextBlinken = False
            EmailTextBlinken = False


            BonAusgabeArt = Daten.Vorgabewerte.BonAusgabeArtKunde.Null

            ' Only addresses of group 1 are searched, keyed by the address number of the first
            ' document row.
            Dim objTab As DataTable = Daten.Vorgabewerte.SqlConnector.GetData("Select Handy, email,BonAusgabe From Adressen WHERE Gruppe=1 AND Nummer=" & m_HauptForm.objBelegeDaten.Rows(0).AdrNummer)
            If Not objTab Is Nothing AndAlso objTab.Rows.Count > 0 Then
                Handy = UtilString.NZ(objTab.Rows(0)("Handy"))
                email = UtilString.NZ(objTab.Rows(0)("email"))
                BonAusgabeArt = UtilInt.NZ(objTab.Rows(0)("BonAusgabe"), 0)

            End If

            If Not UtilString.IsStringLeer(email) Then
                TextFarbeEmail = "Blue"

            End If
            If Not UtilString.IsStringLeer(Handy) Then
                TextFarbeSMS = "Blue"
            End If

            SMSTextBlinken = False
            EmailTextBlinken = False
            ' Preference 2 makes the SMS button blink and 1 the email button, each only when the
            ' channel is enabled and the contact data exists.
            If UtilInt.NZ(BonAusgabeArt) > 0 Then
                If globalVorgaben.Bon_SMS_Enabled AndAlso Not UtilString.IsStringLeer(Handy) AndAlso BonAusgabeArt = 2 Then SMSTextBlinken = True
                If globalVorgaben.Bon_Email_Enabled AndAlso Not UtilString.IsStringLeer(email) AndAlso BonAusgabeArt = 1 Then EmailTextBlinken = True

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Without an address number the main form searches for or creates one; otherwise the address
    ''' dialog opens. BonArtCheck then reloads mobile number and email from the stored record.
    ''' </summary>
    Private Sub SMS_EMail_Speichern()
        If UtilInt.NumLeer(m_HauptForm.objBelegeDaten.Rows(0).AdrNummer) Then
            m_HauptForm.AdressDatenSuchen(True, True) ' Als AdressNummer um Adresse zu suchen / anzulegen
        Else

            Dim frm As New AdressDatenPrüfen(m_HauptForm.objBelegeDaten.Rows(0).AdrNummer, m_HauptForm.objBelegeDaten.Rows(0).AdrGruppe)
            frm.ShowDialog()

        End If

        BonArtCheck()
    End Sub

    ''' <summary>
    ''' SMS receipt. Without a mobile number the operator may search the customer or type the
    ''' number; if it stays empty, a printed receipt is produced instead.
    ''' </summary>
    Public Sub ExeccmdFertig_SMSBon()
        If globalVorgaben.Bon_SMS_Enabled = False Then Exit Sub
        If BelegFertig Then Exit Sub


        If UtilString.IsStringLeer(Handy) Then
            If EvrovanWpfMsgBox.ShowSimple("Möchten Sie den Kunden suchen / anlegen", "Email / Mobilnummer speichern", "JA - suchen", "NEIN - manuelle Eingabe") = MsgBoxResult.Yes Then
                SMS_EMail_Speichern()

            Else
                Handy = EvrovanEingabeBox.Show("Mobilnummer", "Bitte geben Sie die Mobilnummer des Kunden ein", "")

            End If
            If UtilString.IsStringLeer(Handy) Then
                ExeccmdFertig_MitBon()
                Exit Sub

            End If
        End If
        BelegFertig = True
        KassierenIstAbgeschlossen = True
        checkKasseAuf()

        ZahlungSpeichern(True)

        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            Exit Sub
        End If

        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If BelegDrucken(Daten.Bon.DruckArt.SMS, False, False, AdresseDrucken, Nothing, Handy) Then
            toDoKassierenFertig()
        End If
    End Sub

    ''' <summary>
    ''' Email receipt, like the SMS command, but the address must also be accepted by MailAddress.
    ''' </summary>
    Public Sub ExeccmdFertig_EmailBon()
        If globalVorgaben.Bon_Email_Enabled = False Then Exit Sub

        If BelegFertig Then Exit Sub


        If UtilString.IsStringLeer(email) Then
            If EvrovanWpfMsgBox.ShowSimple("Möchten Sie den Kunden suchen / anlegen", "Email / Mobilnummer speichern", "JA - suchen", "NEIN - manuelle Eingabe") = MsgBoxResult.Yes Then
                SMS_EMail_Speichern()
            Else
                email = EvrovanEingabeBox.Show("Emailadresse", "Bitte geben Sie die eMail-Adresse des Kunden ein", "")
            End If
            If UtilString.IsStringLeer(email) Then
                ExeccmdFertig_MitBon()
                Exit Sub

            End If
        End If

        Dim objMailAddress As MailAddress
        Try
            ' MailAddress throws for a malformed address; the receipt is then printed instead of
            ' sent.
            objMailAddress = New MailAddress(email)

        Catch ex As Exception
            ExeccmdFertig_MitBon()
            Exit Sub
        End Try


        BelegFertig = True
        KassierenIstAbgeschlossen = True
        checkKasseAuf()


        ZahlungSpeichern(True)

        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False

            Exit Sub
        End If

        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If BelegDrucken(Daten.Bon.DruckArt.PDFPerMail, False, False, AdresseDrucken, objMailAddress) Then
            toDoKassierenFertig()
        End If

    End Sub


    ''' <summary>
    ''' Standard printed receipt; AdresseDrucken decides whether the customer address is printed on
    ''' it.
    ''' </summary>
    Public Sub ExeccmdFertig_MitBon()

        If BelegFertig Then Exit Sub
        BelegFertig = True

        KassierenIstAbgeschlossen = True
        checkKasseAuf()

        ZahlungSpeichern(True)

        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            Exit Sub
        End If


        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If BelegDrucken(Daten.Bon.DruckArt.Drucken, False, False, AdresseDrucken) Then
            toDoKassierenFertig()
        End If
    End Sub

    ''' <summary>
    ''' Finishes without a receipt. Where a receipt is required, the second button prints one
    ''' anyway; the register is reset in either case, even if printing fails.
    ''' </summary>
    Public Sub ExeccmdFertig_OhneBon()
        If BelegFertig Then Exit Sub
        BelegFertig = True
        KassierenIstAbgeschlossen = True
        checkKasseAuf()

        ZahlungSpeichern(True)


        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            Exit Sub
        End If

        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If (globalVorgaben.BonIstPflicht = True) Then
            If (EvrovanWpfMsgBox.Show(Nothing, Nothing, "Achtung - Die Bonsausgabe ist gesetzlich vorgegeben", "Belegausgabepflicht", "Ohne Bonausgabe weiter", "Bon ausgeben", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2) = MsgBoxResult.No) Then
                BelegDrucken(Daten.Bon.DruckArt.Drucken, False, , AdresseDrucken)
            End If

        End If
        toDoKassierenFertig(True)
    End Sub

    ''' <summary>
    ''' Same finishing order as the printed receipt, with the Fachbuch flag passed to the receipt.
    ''' </summary>
    Public Sub ExeccmdFertig_Fachbuch()

        If BelegFertig Then Exit Sub
        BelegFertig = True
        checkKasseAuf()

        ZahlungSpeichern(True)


        If ToDoVorZahlung() = False Then
            BelegFertig = False
            KassierenIstAbgeschlossen = False
            Exit Sub
        End If

        If (toDoNachZahlungen() = False) Then Exit Sub

        TagsUmsatzSchreiben()

        If BelegDrucken(Daten.Bon.DruckArt.Drucken, True) Then
            toDoKassierenFertig()
        End If

    End Sub

    Public ReadOnly Property doFertig_GrosserBon As ICommand
        Get
            If cmdFertig_GrosserBon Is Nothing Then
                cmdFertig_GrosserBon = New UiDelegateCommand(AddressOf ExeccmdFertig_GrosserBon)
            End If
            Return cmdFertig_GrosserBon
        End Get

    End Property
    Private cmdFertig_GrosserBon As UiDelegateCommand

    Public ReadOnly Property doFertig_MitBon As ICommand
        Get
            If cmdFertig_MitBon Is Nothing Then
                cmdFertig_MitBon = New UiDelegateCommand(AddressOf ExeccmdFertig_MitBon)
            End If
            Return cmdFertig_MitBon
        End Get

    End Property
    Private cmdFertig_MitBon As UiDelegateCommand

    ''' <summary>
    ''' Read from the global settings on every get, so the view shows the current setting without a
    ''' notification.
    ''' </summary>
    Public ReadOnly Property SMSEnabled As Boolean
        Get
            Return Daten.VorgabenVerwalten.globalVorgaben().Bon_SMS_Enabled
        End Get

    End Property
    Public ReadOnly Property doFertig_SMSBon As ICommand
        Get
            If cmddoFertig_SMSBon Is Nothing Then
                cmddoFertig_SMSBon = New UiDelegateCommand(AddressOf ExeccmdFertig_SMSBon)
            End If
            Return cmddoFertig_SMSBon
        End Get

    End Property
    Private cmddoFertig_SMSBon As UiDelegateCommand

    Public ReadOnly Property EMailEnabled As Boolean
        Get
            Return Daten.VorgabenVerwalten.globalVorgaben().Bon_Email_Enabled
        End Get

    End Property
    Public ReadOnly Property doFertig_EmailBon As ICommand
        Get
            If cmddoFertig_EmailBon Is Nothing Then
                cmddoFertig_EmailBon = New UiDelegateCommand(AddressOf ExeccmdFertig_EmailBon)
            End If
            Return cmddoFertig_EmailBon
        End Get

    End Property
    Private cmddoFertig_EmailBon As UiDelegateCommand

    Public ReadOnly Property doFertig_OhneBon As ICommand
        Get
            If cmdFertig_OhneBon Is Nothing Then
                cmdFertig_OhneBon = New UiDelegateCommand(AddressOf ExeccmdFertig_OhneBon)
            End If
            Return cmdFertig_OhneBon
        End Get

    End Property
    Private cmdFertig_OhneBon As UiDelegateCommand

    Public ReadOnly Property doFertig_Fachbuch As ICommand
        Get
            If cmdFertig_Fachbuch Is Nothing Then
                cmdFertig_Fachbuch = New UiDelegateCommand(AddressOf ExeccmdFertig_Fachbuch)
            End If
            Return cmdFertig_Fachbuch
        End Get

    End Property
    Private cmdFertig_Fachbuch As UiDelegateCommand

    Public Property BelegbuchenOK As Boolean = False
    ''' <summary>
    ''' Last check before booking. An unconfirmed amount or a document without payments stops
    ''' finishing. With EC as default and a terminal installed, the EC payment runs here if it has
    ''' not run yet, so the terminal sees saved data.
    ''' </summary>
    Private Function ToDoVorZahlung() As Boolean

        ' Negativer Betrag Beleg
        ' Zahlart prüfen - Gutschein in Negativen Belegen ist verboten

        If BetragVonKundeGeändertUndNochNichtVerarbeitet = True Then
            Return False
        End If

        If Rows.AnzahlZahlungenEinesBelegs() = 0 Then
            EvrovanWpfMsgBox.Show("Kasse", "Kassieren Keine Zahlung", "Es sind keine Zahlungen vorhanden. Kassiervorgang muss wiederholt werden", "Keine Zahlung gespeichert", "OK")

            If globalVorgaben.ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kasse: " & m_HauptForm.KassenNr.ToString() & ";BelegNr:" & m_HauptForm.BelegNr.ToString() & "; Keine Zahlung gefunden", ProgLog.Wichtigkeit.kritisch)
            ZahlungAbbrechen()
            Return False
        End If

        ' Bei default EC wird hier das Terminal aufgerufen, da Daten bis jetzt gespeichert sind
        If globalVorgaben.DefaultZahlart = eZahlungsArten.EC Then
            If Not ElektronischeZahlungGelaufen Then
                If globalVorgaben.EasyZVT_Installiert = True AndAlso ZahlungsArt = eZahlungsArten.EC Then
                    ExecCmdZahlung_EC()
                    If ElektronischeZahlungGelaufen = True Then
                        If globalVorgaben.BonDruckNachEC = True Then
                            ' With BonDruckNachEC set, False is returned after a successful
                            ' terminal payment, so the calling command stops and clears its flags.
                            Return False

                        Else
                            Return True
                        End If
                    Else


                        Return False
                    End If
                End If
                Return True
            End If
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Starts a payment on the terminal with the current document and amount. An empty result
    ''' counts as success. For "-1" the operator may choose manual entry (True) or another type
    ''' (False). Any other result is shown and gives False. With EasyZVT_OhneWarten the result is
    ''' not evaluated.
    ''' </summary>
    Private Function ECTerminalAnsprechen() As Boolean

        Dim lret As Boolean = False

        objEasyZVT.KassenNr = m_HauptForm.KassenNr
        objEasyZVT.BelegNr = m_HauptForm.BelegNr
        objEasyZVT.Funktion = EasyZVT.eFunktion.Zahlung
        objEasyZVT.ZahlungsBetrag = ZahlungsBetrag
        objEasyZVT.StarteTerminal()

        If globalVorgaben.EasyZVT_OhneWarten = True Then
            lret = True
        Else


            Logging.Info(Logging.LibrasModul.POS, String.Format("EasyZVT: EC Karten zahlung gelaufen -> Ergebnis={0} (BelegNr={1})", objEasyZVT.Ergebnis, m_HauptForm.BelegNr.ToString()))
            If UtilInt.NumLeer(objEasyZVT.Ergebnis) Then
                lret = True
            ElseIf objEasyZVT.Ergebnis = "-1" Then
                If EvrovanWpfMsgBox.Show(Nothing, Nothing, "Der Vorgang wurde nicht korrekt ausgeführt", "Zahlung per Terminal wurde abgebrochen", "Betrag manuell eingeben", "Änderung der Zahlungsart") = MsgBoxResult.Yes Then
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "EasyZVT: Benutzer hat den Vorgang abgebrochen, da keine Rückmeldung. Betrag wird per Hand eingegeben")
                    lret = True

                Else
                    ' Abbruch der Zahlung
                    lret = False
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "EasyZVT: Benutzer hat den Vorgang abgebrochen, da keine Rückmeldung.")
                End If
            Else
                EvrovanWpfMsgBox.Show(Nothing, Nothing, objEasyZVT.ErgebnisText, "Rückmeldung Terminal", "OK")
                Logging.Info(Logging.LibrasModul.POS, String.Format("EasyZVT: EC Karten zahlung Fehlerhaft -> Ergebnis={0} (BelegNr={1})", objEasyZVT.ErgebnisText, m_HauptForm.BelegNr.ToString()))

            End If

        End If

        Return lret
    End Function

    ''' <summary>
    ''' Books the finished payment. A shortfall reopens input and returns False. Otherwise the
    ''' document is booked once, change is turned into vouchers where needed, and totals are
    ''' checked. Orders, duplicate payments, export and GoBD data are handled, and deposits with a
    ''' remainder may be reversed.
    ''' </summary>
    Private Function toDoNachZahlungen() As Boolean
        ' Nach Zahlungen Set Nummer für den Bon

        ' Gutschein mit negativer Zahlung erfassen
        ' (Wird hier nur im E Umsatz ausgeführt)

        If RueckBetrag < 0 Then
            If ZahlungsArt = eZahlungsArten.Büchercheck Then
                KundenBetragZuKlein_WeitereZahlung(True)
            Else
                KundenBetragZuKlein_WeitereZahlung()

            End If

            Return False
        End If

        ' Only the first successful call books; repeated finishing after a failed print does not
        ' book twice.
        If (BelegbuchenOK = False) Then
            BelegbuchenOK = m_HauptForm.objPositionen.Rows.BelegBuchen(m_HauptForm.KassenNr, m_HauptForm.BelegNr, ZahlungsArt, ZahlungsBetrag, RueckBetrag, True, UtilInt.NZ(RestAufGutscheinNummer), True)

        End If

        If (ZahlungsArt = eZahlungsArten.Büchercheck) Then
            ' Restbetrag auf Gutschein ausweisen
            BücherscheckVerarbeiten()
        End If

        ' Rückgabebetrag bei Bar-Zahlung auf Gutschein ausweisen
        If Not ZahlungsArt = eZahlungsArten.Büchercheck Then
            ' A negative tendered amount without a voucher in the document means money goes back
            ' to the customer; the operator chooses between a voucher for that amount and a cash
            ' payout.
            If UtilDouble.NZ(KundeBetrag, 0) < 0 AndAlso m_HauptForm.objPositionen.Rows.IS_GustcheinInBelegVorhanden() = False Then
                Dim GutscheinErstellen As Boolean = (EvrovanWpfMsgBox.Show("Kasse", "GutscheinErstellen_BeiRückgabe", "Negativer Zahlungsbetrag", "Negative Zahlung", "Gutschein erstellen", "Auszahlen") = MsgBoxResult.Yes)
                If (GutscheinErstellen) Then
                    m_HauptForm.objBelegeDaten.GustcheinBelegErstellen(KundeBetrag * -1, "GS für Rückgabe", eZahlungsArten.Bar)
                End If

            End If

        End If

        ' With PlausiCheckAn, a document total differing from the sum of payments is logged as
        ' critical, and also shown in debug builds; booking continues either way.
        If globalVorgaben.PlausiCheckAn Then

            Dim BelegSumme As Double = m_HauptForm.objPositionen.Rows.Get_BelegSumme()
            Dim ZahlungSumme As Double = Rows.Get_GesamtZahlungEinesBeleges()
            If Not (m_HauptForm.objPositionen.Rows.Get_BelegSumme() = Rows.Get_GesamtZahlungEinesBeleges()) Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kasse:" & m_HauptForm.KassenNr.ToString() & ";BelegNr:" & m_HauptForm.BelegNr.ToString() & ";Belegsumme:" & BelegSumme.ToString() & ";Zahlungsumme:" & ZahlungSumme.ToString() & ";", ProgLog.Wichtigkeit.kritisch)

                If Basis.App.IsDebug() Then
                    EvrovanWpfMsgBox.Show("Kasse", "Debug: Kassieren Zahlung unterschiedlich bei GS normal", "Die Zahlungen weichen von der Belegsumme ab", "Zahlung unterschiedlich", "OK")
                End If
            End If
        End If

        BezahlteBestellVorgängeFreigeben()
        FalscheZahlungPrüfen()
        ' When totals are exported, the export result replaces the booking result and so becomes
        ' the return value.
        If globalVorgaben.BelegSummenExportieren Then
            BelegbuchenOK = m_HauptForm.objBelegeDaten.BelegExport()
        End If
        m_HauptForm.objBelegeDaten.GOBD_Daten_Schreiben(0, False)

        ' Anzahlungen mit Rest suchen
        Try
            ' Deposits with a remainder are summed, and the operator may reverse and pay them out.
            ' Each reversal switches the main form's BelegNr to the reversal document and prints
            ' it. Errors in this block are ignored.
            If BelegbuchenOK AndAlso m_HauptForm.objPositionen.Rows.AnzahlungenMitRest.Count > 0 Then
                Dim AnzahlungsRestwert As Double = 0
                Dim bolStornieren As Boolean
                Dim intReservierungsAnzahl As Integer

                For Each objResInAnzahlung As Quatero.Kasse.Daten.clsDaten_Vorgänge.OffenReservierungen In m_HauptForm.objPositionen.Rows.AnzahlungenMitRest
                    AnzahlungsRestwert += objResInAnzahlung.Betrag
                Next

                ' Example: remainders of 10.00 and -15.00 sum to -5.00, which is clamped to 0, so
                ' no question is asked.
                If (AnzahlungsRestwert < 0) Then AnzahlungsRestwert = 0

                intReservierungsAnzahl = 0
                If AnzahlungsRestwert > 0 Then
                    If EvrovanWpfMsgBox.ShowSimple("Im Aktuellen Beleg befinden sich Anzahlungen mit einem Restwert von: " & AnzahlungsRestwert.ToString, "Restwert bei Anzahlungen", "Anzahlung stornieren und auszahlen", "Anzahlung weiterführen", EvrovanWpfMsgBox.FocusedButton.Button2) = MsgBoxResult.Yes Then
                        For Each objResInAnzahlung As Quatero.Kasse.Daten.clsDaten_Vorgänge.OffenReservierungen In m_HauptForm.objPositionen.Rows.AnzahlungenMitRest

                            ' With more than one title, open reservations are counted under the
                            ' first eight characters of the reservation number; if that count
                            ' differs from AnzahlTitel the operator is asked again.
                            If UtilInt.NZ(objResInAnzahlung.AnzahlTitel) > 1 Then
                                ' Prüfen wie viele offene Reservierungen in dieser Anzahlung liegen
                                intReservierungsAnzahl = SqlConnector.DCount("VorgangNr", "Artikel_KundenReservierung_Details", "MengeZugewiesen>0 AND VorgangNr='" & objResInAnzahlung.ReservierungsNummer.Substring(0, 8) & "'")

                                If Not (intReservierungsAnzahl = objResInAnzahlung.AnzahlTitel) Then
                                    bolStornieren = (EvrovanWpfMsgBox.ShowSimple("Es sind noch " & intReservierungsAnzahl.ToString() & " offene Reservierungen in dem Vorgang vorhanden", "Restwert bei Anzahlungen", "Anzahlung stornieren und auszahlen", "Anzahlung weiterführen", EvrovanWpfMsgBox.FocusedButton.Button2) = MsgBoxResult.Yes)
                                Else
                                    bolStornieren = True

                                End If
                            Else
                                bolStornieren = True

                            End If

                            If bolStornieren Then
                                Dim objAnz As Quatero.Kasse.Daten.clsDaten_Anzahlungen
                                objAnz = New Quatero.Kasse.Daten.clsDaten_Anzahlungen("R" & objResInAnzahlung.ReservierungsNummer)
                                objAnz.KassenNr = m_HauptForm.KassenNr
                                objAnz.AnzahlungStornieren()
                                m_HauptForm.BelegNr = objAnz.BelegNr
                                BelegDrucken(Daten.Bon.DruckArt.Drucken, False)
                            End If
                        Next
                    End If
                End If
            End If
            ' After reversals this holds the last reversal document, because BelegNr was switched
            ' to it above.
            m_HauptForm.LetzteBelegNr = UtilInt.NZ(m_HauptForm.BelegNr, 0)
        Catch ex As Exception

        End Try


        Return BelegbuchenOK
    End Function

    ''' <summary>
    ''' Runs under ElektronischeUmsätzeNachMWST when more than one payment row is stored. Rows are
    ''' scanned by LfdNr; each of the three flags is set once any row matches the current amount,
    ''' tendered or change value. Every row after the point where all three are set is deleted and
    ''' logged.
    ''' </summary>
    Private Sub FalscheZahlungPrüfen()

        ' Bei Kassenumstellung MWSt kann es zu einem Fehler kommen
        ' Beispiel 1 EC Zahlung - Beleg vorgab wird storniert _> Storno Betrag wird durch einen weiteren Barbetrag ausgeglichen
        ' Dabei wird die Zahlung durch die Speicherung mit 2 Zahlungen -> Bar + EC Angezeigt 

        If globalVorgaben.ElektronischeUmsätzeNachMWST Then
            ' Zahlung wurde schon 1 mal gespeichert
            If SqlConnector.DCount("LfdNr", "KassenZahlungen", "KassenNr=" & m_HauptForm.KassenNr & " AND BelegNr=" & m_HauptForm.BelegNr) > 1 Then
                Dim dtmGefunden As Boolean = False
                Dim rgGefunden As Boolean = False
                Dim rueckGefunden As Boolean = False

                Dim datZahlungen As DataTable

                datZahlungen = SqlConnector.GetData("Select * from KassenZahlungen WHERE KassenNr=" & m_HauptForm.KassenNr & " AND BelegNr=" & m_HauptForm.BelegNr & " Order BY LfdNr")

                Dim n As Integer = 0

                For Each objZeile As DataRow In datZahlungen.Rows
                    n += 1
                    ' The flags are tested before the current row updates them. Example: rows A
                    ' and B both equal to the current values keep A and delete B.
                    If (dtmGefunden And rgGefunden) And rueckGefunden Then
                        If n > 1 Then
                            ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Fehlerhafte Zahlung gelöscht: KassenNr=" & m_HauptForm.KassenNr & " AND BelegNr=" & m_HauptForm.BelegNr & " AND LfdNr=" & objZeile("LfdNr"))
                            SqlConnector.RunSql("DELETE From KassenZahlungen WHERE KassenNr=" & m_HauptForm.KassenNr & " AND BelegNr=" & m_HauptForm.BelegNr & " AND LfdNr=" & objZeile("LfdNr"))

                        End If

                    End If


                    If (UtilDouble.NZ(ZahlungsBetrag, 0) = UtilDouble.NZ(objZeile("ZahlungsBetrag"), 0)) Then dtmGefunden = True
                    If (UtilDouble.NZ(KundeBetrag, 0) = UtilDouble.NZ(objZeile("ÜbergabeBetrag"), 0)) Then rgGefunden = True
                    If (UtilDouble.NZ(RueckBetrag, 0) = UtilDouble.NZ(objZeile("RückgabeBetrag"), 0)) Then rueckGefunden = True
                Next

            End If
        End If
    End Sub
    ''' <summary>
    ''' Each position of type Anzahlung carries a reservation number in ArtikelNummer, whose order
    ''' is released after payment. Errors are shown and stop the loop.
    ''' </summary>
    Private Sub BezahlteBestellVorgängeFreigeben()
        Try
            Dim objDauerVorgänge As Quatero.Kasse.Daten.clsDaten_KundenReservierungen
            objDauerVorgänge = New Quatero.Kasse.Daten.clsDaten_KundenReservierungen

            For Each objZeile In m_HauptForm.objPositionen.Rows.Rows
                If objZeile.VorgangsArt = CDbl(clsDaten_Vorgänge.eVorgangsArt.Anzahlung) Then
                    objDauerVorgänge.ReservierungsNummer = objZeile.ArtikelNummer
                    objDauerVorgänge.BestellungNachBezahlungFreigeben(-1)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the drawer only when BeiZahlungAuf is on and either the type is cash or opening is not
    ''' limited to cash; m_KassenSchubladeGeöffnet keeps it to one opening per transaction.
    ''' </summary>
    Private Sub checkKasseAuf()
        ' Kassenschublade bei Barzahlung öffnen

        If ((ZahlungsArt = eZahlungsArten.Bar Or Not (globalVorgaben.SchubladeÖffnenNurBeiBarZahlung)) And globalVorgaben.BeiZahlungAuf) Then
            If m_KassenSchubladeGeöffnet = False Then
                DiverseFunktionen.KassenSchubladeÖffnen()
                m_KassenSchubladeGeöffnet = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes the daily revenue for the current document; errors are shown but do not stop
    ''' finishing.
    ''' </summary>
    Private Sub TagsUmsatzSchreiben()
        Try


            Dim objStatistik As Quatero.Kasse.Daten.Kasse_Statistik
            objStatistik = New Quatero.Kasse.Daten.Kasse_Statistik
            objStatistik.KassenNr = m_HauptForm.KassenNr
            objStatistik.BelegNr = m_HauptForm.BelegNr


            objStatistik.TagesUmsatzSchreiben(Nothing)
            objStatistik = Nothing
        Catch ex As Exception
            MsgBox("TagsUmsatzSchreiben: " & ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Clears blink flags and the drawer flag, enables the main form's buttons, and either fully
    ''' resets the register or only returns it to entry mode.
    ''' </summary>
    Private Sub toDoKassierenFertig(Optional Initialisieren As Boolean = True)

        EmailTextBlinken = False
        SMSTextBlinken = False
        m_KassenSchubladeGeöffnet = False

        m_HauptForm.FunktionsButtonsEnabled = True

        If Initialisieren Then m_HauptForm.KassenInitialisieren(True) Else m_HauptForm.KasseAufErfassenModusSetzen()

    End Sub

    ''' <summary>
    ''' Deletes every payment row of the document and returns to entry mode without a full reset
    ''' unless MitKasseInit is True. BelegbuchenOK is reset so the next payment books again. After a
    ''' completed terminal payment this is refused.
    ''' </summary>
    Private Sub ZahlungAbbrechen(Optional ByVal MitKasseInit As Boolean = False)


        If ElektronischeZahlungGelaufen = False Then

            SMSTextBlinken = False
            EmailTextBlinken = False
            ' Löscht alle Kassenzahlungen des Belegs
            Rows.AlleZahlungenBelegLöschen()

            toDoKassierenFertig(MitKasseInit)
            BelegbuchenOK = False
            BetragVonKundeGeändertUndNochNichtVerarbeitet = False
            m_HauptForm.DoSuchbegriffFocusSetzen(False)
        Else
            EvrovanMsgBox.Show("Die Zahlung kann nicht abgebrochen werden, weil die Zahlung bereits durchgeführt worden ist. Bitte Beleg abschließen")
        End If

    End Sub

    Public Sub ExeccmdZahlungZurück()

        ZahlungAbbrechen()
    End Sub


    Private cmdZahlungZurück As UiDelegateCommand
    Public ReadOnly Property doZahlungZurück As ICommand
        Get
            If cmdZahlungZurück Is Nothing Then
                cmdZahlungZurück = New UiDelegateCommand(AddressOf ExeccmdZahlungZurück)
            End If
            Return cmdZahlungZurück
        End Get

    End Property
    ''' <summary>
    ''' Resets the three payment-button brushes before one is turned Green.
    ''' </summary>
    Public Sub TextFarbeInit_Buttons()
        TextFarbeSetzen_Bar = Media.Brushes.Black
        TextFarbeSetzen_EC = Media.Brushes.Black
        TextFarbeSetzen_Rechnung = Media.Brushes.Black
    End Sub


    ''' <summary>
    ''' Only the main form reference and the payment type list are set here; all payment state is
    ''' set up later by KassierenStarten.
    ''' </summary>
    Public Sub New(hauptForm As clsUiKasseMain)
        m_HauptForm = hauptForm

        Dim FachbüchBearbeitung As Boolean = False
        FachBuchVisibility = Visibility.Visible

        LfdNr = 0
        colZahlungsArt = globalVorgaben.GetZahlungsArtCollection_Kassieren()
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the INotifyPropertyChanged event under the given property name; every notifying
    ''' setter goes through this helper.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
