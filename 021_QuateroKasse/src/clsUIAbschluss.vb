Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports System.Threading
Imports System.ComponentModel
Imports System.Windows

''' <summary>
''' Control Klasse für Abschluss Forms
''' </summary>
Public Class clsUIAbschluss
    Implements System.ComponentModel.INotifyPropertyChanged
    Implements IAbschlussForm

#Region "Commands"

    ''' <summary>
    ''' Each command field in this region is created on the first read of its property and reused
    ''' afterwards, so the view always binds to the same command instance.
    ''' </summary>
    Private cmddoBtnScheine As UiDelegateCommand

    Public ReadOnly Property dobtnScheine() As System.Windows.Input.ICommand
        Get
            If cmddoBtnScheine Is Nothing Then
                ' The target Sub takes no parameter; Visual Basic's relaxed delegate conversion
                ' lets it serve as an Action(Of Object), so any command parameter the view sends
                ' is discarded.
                cmddoBtnScheine = New UiDelegateCommand(New Action(Of Object)(AddressOf AbschöpfungScheine))
            End If
            Return cmddoBtnScheine
        End Get
    End Property

    Private cmddobtnDetailsDrucken As UiDelegateCommand

    Public ReadOnly Property dobtnDetailsDrucken() As System.Windows.Input.ICommand
        Get
            If cmddobtnDetailsDrucken Is Nothing Then
                cmddobtnDetailsDrucken = New UiDelegateCommand(New Action(Of Object)(AddressOf DetailsStarten))
            End If
            Return cmddobtnDetailsDrucken
        End Get
    End Property

    Private cmddoBtnAbschluss As UiDelegateCommand

    Public ReadOnly Property dobtnAbschluss() As System.Windows.Input.ICommand
        Get
            If cmddoBtnAbschluss Is Nothing Then
                ' AbschlussStarten holds the whole checked closing sequence, and in this class
                ' this command is the only caller of it.
                cmddoBtnAbschluss = New UiDelegateCommand(New Action(Of Object)(AddressOf AbschlussStarten))
            End If
            Return cmddoBtnAbschluss
        End Get
    End Property

    Private cmddoBtnECAbschluss As UiDelegateCommand

    Public ReadOnly Property dobtnEcAbschluss() As System.Windows.Input.ICommand
        Get
            If cmddoBtnECAbschluss Is Nothing Then
                ' Asks for confirmation and then starts the card terminal's day closing; it is
                ' independent of the register closing itself.
                cmddoBtnECAbschluss = New UiDelegateCommand(New Action(Of Object)(AddressOf ECAbschlussStarten))
            End If
            Return cmddoBtnECAbschluss
        End Get
    End Property

    Private cmddoBtnArtikelAuswertung As UiDelegateCommand

    Public ReadOnly Property dobtnArtikelAuswertung() As System.Windows.Input.ICommand
        Get
            If cmddoBtnArtikelAuswertung Is Nothing Then
                ' Starts the article evaluation in Access for the current register, period and
                ' AbschlussNr.
                cmddoBtnArtikelAuswertung = New UiDelegateCommand(New Action(Of Object)(AddressOf ArtikelAuswertungStarten))
            End If
            Return cmddoBtnArtikelAuswertung
        End Get
    End Property

    Public ReadOnly Property ArtikelAuswertungVisible As System.Windows.Visibility
        Get
            Dim b As Boolean = False
            ' Counts the rows of Kasse_ArtikelFuerAbschluss with no filter; a Null count is
            ' treated as 0, so the button only appears when at least one row exists. Nothing is
            ' cached, so every read of this property queries the database again.
            If UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("ID", "Kasse_ArtikelFuerAbschluss", ""), 0) > 0 Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If
        End Get
    End Property

    Public ReadOnly Property EcAbschlussVisible As System.Windows.Visibility
        Get
            ' The EC closing button is shown only when the EasyZVT printing option is configured;
            ' ECAbschlussStarten is the command behind it.
            If globalVorgaben.EasyZVT_Konf_KasseDruck Then
                Return Visibility.Visible
            Else
                Return Visibility.Collapsed
            End If
        End Get
    End Property
#End Region

#Region "Properties"
    ''' <summary>
    ''' Start of the closing period; BelegDatum compares it with today, and it is copied into the
    ''' closing record, the queries and the saved row.
    ''' </summary>
    Private m_VonDatum As Date
    Public Property VonDatum As Date Implements IAbschlussForm.VonDatum
        Get
            Return m_VonDatum
        End Get
        Set(value As Date)
            m_VonDatum = value
            PropertyChanged("VonDatum")
        End Set
    End Property
    Private m_BisDatum As Date
    Public Property BisDatum As Date Implements IAbschlussForm.BisDatum
        Get
            ' Every read adds one minute to the stored value, e.g. a value set to 18:00 is
            ' returned as 18:01. This shifted value is what reaches Row_AbschlussDaten, the
            ' database queries, the Access calls and the saved BisDatum column, so reading it and
            ' assigning it back moves the end one further minute each time.
            Return DateAdd(DateInterval.Minute, 1, m_BisDatum)
        End Get
        Set(value As Date)
            m_BisDatum = value
            PropertyChanged("BisDatum")
        End Set
    End Property
    Private m_objStatistik As clsUIAbschlussStatistik
    Public Property objStatistik As clsUIAbschlussStatistik
        Get
            ' Created on demand so that MitStatistik can call Werte_Ermitteln when it is set from
            ' the constructor before Init; Init later replaces this instance with a new one.
            If m_objStatistik Is Nothing Then
                m_objStatistik = New clsUIAbschlussStatistik(Me)
            End If
            Return m_objStatistik
        End Get
        Set(value As clsUIAbschlussStatistik)
            m_objStatistik = value
            PropertyChanged("objStatistik")
        End Set
    End Property
    Private m_objGezählt As clsUIAbschlussGezählt
    ''' <summary>
    ''' Unlike objStatistik this helper is not created on demand; it stays Nothing until Init has
    ''' run, so every method that uses it depends on Init having completed.
    ''' </summary>
    Public Property objGezaehlt As clsUIAbschlussGezählt
        Get
            Return m_objGezählt
        End Get
        Set(value As clsUIAbschlussGezählt)
            m_objGezählt = value
            PropertyChanged("objGezaehlt")
        End Set
    End Property
    Private m_objSollBetraege As clsUIAbschlussSoll
    Public Property objSollBetraege As clsUIAbschlussSoll
        Get
            ' Set in Init with the closing record and handed the record again in
            ' AbschlussWerteErmittlen before it shows its amounts.
            Return m_objSollBetraege
        End Get
        Set(value As clsUIAbschlussSoll)
            m_objSollBetraege = value
            PropertyChanged("objSollBetraege")
        End Set
    End Property
    Private m_KassiererName As String
    Public Property KassiererName As String
        Get
            Return m_KassiererName
        End Get
        Set(value As String)
            m_KassiererName = value
            PropertyChanged("KassiererName")
        End Set
    End Property
    Private m_Kassierer As Integer = 0
    Public Property Kassierer As Integer
        Get
            Return m_Kassierer
        End Get
        Set(value As Integer)
            m_Kassierer = value
            ' The view is notified only for positive numbers, so the reset to 0 at the end of Init
            ' updates the field without a notification.
            If (value > 0) Then
                PropertyChanged("Kassierer")
            End If
        End Set
    End Property
    Private m_KassenNr As Integer
    Public Property KassenNr As Integer Implements IAbschlussForm.KassenNr
        Get
            Return m_KassenNr
        End Get
        Set(value As Integer)
            m_KassenNr = value
            ' Setting the register number also rebuilds the window heading, e.g. KassenNr 3 gives
            ' "Abschluss für Kasse 3".
            PropertyChanged("KassenNr")
            Ueberschrift = "Abschluss für Kasse " & UtilInt.NZ(KassenNr, 0)
        End Set
    End Property
    Private m_AbschlussNr As Integer
    Public Property AbschlussNr As Integer
        Get
            Return m_AbschlussNr
        End Get
        Set(value As Integer)
            m_AbschlussNr = value
            PropertyChanged("AbschlussNr")
        End Set
    End Property
    Private m_ID As Integer
    Public Property ID As Integer
        Get
            Return m_ID
        End Get
        Set(value As Integer)
            m_ID = value
            PropertyChanged("ID")
        End Set
    End Property
    Public ReadOnly Property FensterGroesse() As String
        Get
            ' The window size text comes from the global settings on each read.
            Return globalVorgaben.GetFensterGroesse_Abschluss
        End Get
    End Property
    Private m_Ueberschrift As String
    Public Property Ueberschrift() As String
        Get
            Return m_Ueberschrift
        End Get
        Set(value As String)
            m_Ueberschrift = value
            PropertyChanged("KassenNr")
        End Set
    End Property
    ''' <summary>
    ''' AbschlussWerteErmittlen makes this Visible when the plausibility check fails, and
    ''' AbschlussStarten reads this visibility as its error flag and asks for confirmation before it
    ''' continues.
    ''' </summary>
    Private m_PrüfProtokollAnzeigen As Visibility = Visibility.Hidden
    ''' <summary>
    ''' Zeigt dass der Abschluss fehlerhaft ist!
    ''' </summary>
    Public Property PrüfProtokollAnzeigen As Visibility
        Get
            Return m_PrüfProtokollAnzeigen
        End Get
        Set(value As Visibility)
            m_PrüfProtokollAnzeigen = value
            PropertyChanged("PrüfProtokollAnzeigen")
        End Set
    End Property
    Private m_AbschlussFormEnabled As Boolean = True
    Public Property AbschlussFormEnabled As Boolean
        Get
            Return m_AbschlussFormEnabled
        End Get
        Set(value As Boolean)
            m_AbschlussFormEnabled = value
            PropertyChanged("AbschlussFormEnabled")
        End Set
    End Property
    ''' <summary>
    ''' AbschlussWerteErmittlen first shows the customer history and hides it again when the check
    ''' protocol has to take its place.
    ''' </summary>
    Private m_KundenVerlaufAnzeigen As Visibility = Visibility.Hidden
    ''' <summary>
    ''' Zeigt ob der Kundenverlauf sichtbar ist
    ''' </summary>
    Public Property KundenVerlaufAnzeigen As Visibility
        Get
            Return m_KundenVerlaufAnzeigen
        End Get
        Set(value As Visibility)
            m_KundenVerlaufAnzeigen = value
            PropertyChanged("KundenVerlaufAnzeigen")
        End Set
    End Property
    Public ReadOnly Property Sichtbar_Belletra_Immer As Visibility
        Get
            Dim b As Boolean = True
            ' Always returns Visible regardless of any setting.
            Return Visibility.Visible
        End Get
    End Property
    Public ReadOnly Property Sichtbar_Belletra As Visibility
        Get
            Dim b As Boolean = True
            ' Hidden whenever globalVorgaben.Is_Dalberel_Kasse is set, the same rule as
            ' AbschlussFelderSichtBar below.
            If globalVorgaben.Is_Dalberel_Kasse Then
                Return Visibility.Hidden
            Else
                Return Visibility.Visible
            End If
        End Get
    End Property
    Public ReadOnly Property SichtBar_Evrovan As Visibility
        Get
            Dim b As Boolean
            b = False
            ' Always returns Hidden regardless of any setting.
            Return Visibility.Hidden
        End Get
    End Property
    ''' <summary>
    ''' Opening cash balance: Init reads it from the register record, Row_AbschlussDaten.Neu
    ''' receives it when a new closing is created, and Speichern writes it to the Anfang column.
    ''' </summary>
    Private m_AnfangsBestand As Double
    Public Property AnfangsBestand As Double
        Get
            Return m_AnfangsBestand
        End Get
        Set(value As Double)
            m_AnfangsBestand = value
            PropertyChanged("AnfangsBestand")
        End Set
    End Property
    ''' <summary>
    ''' Text from the plausibility check, filled in AbschlussWerteErmittlen and saved with the
    ''' record.
    ''' </summary>
    Private m_PruefProtokoll As String
    Public Property PruefProtokoll As String
        Get
            Return m_PruefProtokoll
        End Get
        Set(value As String)
            m_PruefProtokoll = value
            PropertyChanged("PruefProtokoll")
        End Set
    End Property
    Private m_Bemerkung As String
    Public Property Bemerkung As String
        Get
            Return m_Bemerkung
        End Get
        Set(value As String)
            ' An empty value leaves the previously stored text unchanged, yet the change
            ' notification below still fires. A longer text is cut after a warning, e.g. 130
            ' characters show "aktuell130 Zeichen" in the message and Left keeps the first 100.
            If Not IsStringLeer(value) Then
                If value.Length > 100 Then
                    EvrovanWpfMsgBox.Show("clsUIAbschluss", "Bemerkungstext zu lang", "Die Bemerkung darf maximal 100 Zeichen lang sein (aktuell" & value.Length & " Zeichen). Bermerkung wird abgeschnitten!", "Bemerkungstext zu lang", "OK")
                    m_Bemerkung = Left(value, 100)
                Else
                    m_Bemerkung = value
                End If

            End If
            PropertyChanged("Bemerkung")
        End Set
    End Property
    Private m_MitStatistik As Boolean
    Public Property MitStatistik As Boolean Implements IAbschlussForm.MitStatistik    'Sollen die Statistikdaten angezeigt werden.
        Get
            Return m_MitStatistik
        End Get
        Set(value As Boolean)
            m_MitStatistik = value
            PropertyChanged("MitStatistik")
            ' Only switching the statistics on does any work; switching off just stores False.
            If value Then
                Dim NichtChecken As Boolean = True
                ' With the global statistics setting off, the admin password is required; on a
                ' wrong password the backing field is reset to False without a further
                ' notification.
                If Not globalVorgaben.KasseStatistikAnzeigen Then 'Statistik unabhängig von Passwort anzeigen
                    If DiverseFunktionen.AdminPasswortOK() Then
                        ' The objStatistik getter creates the object when needed, so this check
                        ' always finds one before Werte_Ermitteln runs.
                        If Not Me.objStatistik Is Nothing Then Me.objStatistik.Werte_Ermitteln()
                    Else
                        EvrovanWpfMsgBox.Show("Kasse", "Statistik", "Das Passwort ist falsch - keine Anzeige möglich", "Falschens Admin Passwort", "OK", Nothing)
                        m_MitStatistik = False
                    End If
                Else
                    If Not Me.objStatistik Is Nothing Then Me.objStatistik.Werte_Ermitteln()
                End If
            End If
        End Set
    End Property
    Private m_KassenNr_Geändert_Abschluss As Boolean = False
    Public Property KassenNr_Geändert_Abschluss As Boolean
        Get
            Return m_KassenNr_Geändert_Abschluss
        End Get
        Set(value As Boolean)
            m_KassenNr_Geändert_Abschluss = value
            PropertyChanged("KassenNr_Geändert_Abschluss")
        End Set
    End Property
    Public ReadOnly Property TeleCashEnabled As Boolean
        Get
            ' This and the next three Enabled properties are False whenever
            ' ElektronischeUmsätzeNachMWST is set; in that mode AbschlussWerteErmittlen fills the
            ' Telecash, credit card and Maestro actual amounts from their expected amounts instead
            ' of user input.
            If globalVorgaben.ElektronischeUmsätzeNachMWST Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property KreditEnabled As Boolean
        Get
            If globalVorgaben.ElektronischeUmsätzeNachMWST Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property MaestroEnabled As Boolean
        Get
            If globalVorgaben.ElektronischeUmsätzeNachMWST Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property BücherScheckEnabled As Boolean
        Get
            If globalVorgaben.ElektronischeUmsätzeNachMWST Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property AbschlussFelderSichtBar As Visibility
        Get
            ' Hidden for globalVorgaben.Is_Dalberel_Kasse, otherwise Visible, like
            ' Sichtbar_Belletra.
            If globalVorgaben.Is_Dalberel_Kasse Then
                Return Visibility.Hidden
            Else
                Return Visibility.Visible
            End If
        End Get
    End Property
    ''' <summary>
    ''' AbschlussStarten sets this to False and then True, which produces two notifications, so a
    ''' view reacting to True also reacts when the value was already True.
    ''' </summary>
    Private _PersonalFocusSetzen As Boolean
    Public Property PersonalFocusSetzen As Boolean
        Get
            Return _PersonalFocusSetzen
        End Get
        Set(value As Boolean)
            _PersonalFocusSetzen = value
            PropertyChanged("PersonalFocusSetzen")
        End Set
    End Property
    ''' <summary>
    ''' Filled in Init from globalVorgaben with the choices for the closing remark.
    ''' </summary>
    Private m_colAbschlussBemerkungen As Collection
    Public Property colAbschlussBemerkungen As Collection
        Get
            Return m_colAbschlussBemerkungen
        End Get
        Set(value As Collection)
            m_colAbschlussBemerkungen = value
            PropertyChanged("colAbschlussBemerkungen")
        End Set
    End Property

    ''' <summary>
    ''' Persistent closing record; all reading and writing goes through Rows(0), so it must hold a
    ''' row before PropertiesBesetzen, Speichern or AbschlussDrucken run.
    ''' </summary>
    Public Row_AbschlussDaten As clsDaten_AbschlussDaten 'zum Knopfdruck
    ''' <summary>
    ''' Register record, loaded in Init to read the stored opening balance.
    ''' </summary>
    Public Row_KassenDaten As clsDaten_Kassen 'zum Knopfdruck
    ''' <summary>
    ''' PropertiesBesetzen keeps this True while it copies stored values into the helper objects and
    ''' sets it back to False before the cash total is recomputed.
    ''' </summary>
    Public Property BeimLaden As Boolean = False 'Wenn beim laden der daten die ValueChanged events nichts tun sollen!
#End Region

    Private Sub AbschlussDrucken(ByRef VorschauWurdeGeklickt As Boolean)
        Try
            ' Pushes the current keys into the record and into Rows(0) and saves the row, so the
            ' selected cashier is stored before the report is produced; the preview flag is passed
            ' on by reference.
            Row_AbschlussDaten.AbschlussNr = AbschlussNr
            Row_AbschlussDaten.KassenNr = KassenNr
            Row_AbschlussDaten.Kassierer = Kassierer
            Row_AbschlussDaten.Rows(0).Kassierer = Kassierer
            Row_AbschlussDaten.Rows(0).Speichern()
            Row_AbschlussDaten.AbschlussDrucken(VorschauWurdeGeklickt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub ToDoVorAbschluss()
        Try
            ' Runs GeparkteBelege_StornoFürKasse for this register; AbschlussStarten calls this
            ' just before Speichern, so the closing record is written after this step.
            Dim objDB As New clsDaten_Belege
            objDB.KassenNr = KassenNr
            objDB.GeparkteBelege_StornoFürKasse()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Read several times per closing (Speichern, AnfangsBestandBeiKasseSetzen,
    ''' Row_AbschlussDaten.Neu), and each read evaluates Now or queries the database again, so the
    ''' uses can differ slightly.
    ''' </summary>
    Public ReadOnly Property BelegDatum As Date
        Get
            ' DateDiff in days compares calendar dates only: a VonDatum of today 06:00 gives 0 and
            ' the current time is used, while a start on an earlier day takes the latest receipt
            ' date without a closing for this register from the database.
            If (DateDiff(DateInterval.Day, VonDatum, Date.Today) = 0) Then
                Return Now
            Else
                Dim objRow As New clsDaten_Belege
                objRow.KassenNr = KassenNr
                Dim datBelege As Date = objRow.Get_BelegDatumOhneAbschluss_Max
                datBelege.AddMinutes(Now.Second + 10)
                Return datBelege
            End If

        End Get
    End Property

    ''' <summary>
    ''' Runs the follow-up tasks in Access after a confirmed closing, offers the detail list, and
    ''' always leaves the form disabled.
    ''' </summary>
    Private Sub ToDoNachAbschluss()

        Try
            Try
                ' Register 99 skips the Access follow-up when
                ' Kasse99_BeiAbschluss_AuswertungenNichtStarten is set; every other register
                ' always runs it.
                If KassenNr = 99 Then
                    If Not VorgabenVerwalten.globalVorgaben().Kasse99_BeiAbschluss_AuswertungenNichtStarten Then
                        Dim objAccess As New EvrovanWpfAccessAufruf
                        objAccess.RunFunctionWithArgs("ToDoNachAbschluss", KassenNr, VonDatum, BisDatum, 0, 0, 0, AbschlussNr, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                        Thread.Sleep(500)
                        frmCtrls.AbschlussFensterNachVorne()

                    End If
                Else
                    Dim objAccess As New EvrovanWpfAccessAufruf
                    objAccess.RunFunctionWithArgs("ToDoNachAbschluss", KassenNr, VonDatum, BisDatum, 0, 0, 0, AbschlussNr, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
                    Thread.Sleep(500)
                    frmCtrls.AbschlussFensterNachVorne()

                End If
                ' Brings the window forward on every path, including register 99 when the Access
                ' call was skipped.
                frmCtrls.AbschlussFensterNachVorne()
                ' The first button "Drucken" returns 6 and opens the detail list dialog; the
                ' second button has the focus, so pressing Enter ends without details.
                If EvrovanWpfMsgBox.Show("Kasse", "AbschlussDetailFrage", "Möchten Sie zusätzlich die Kassenvorgänge im Detail", "Detailliste drucken", "Drucken", "Nein - bin fertig", "", Nothing, "", Nothing, Nothing, EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze, EvrovanWpfMsgBox.FocusedButton.Button2) = 6 Then
                    DetailsStarten()

                End If
                AbschlussFormEnabled = False
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
            End Try
        Finally
            ' The outer Finally repeats the lock, so the form ends disabled even when the message
            ' box in the inner Catch throws.
            AbschlussFormEnabled = False
        End Try


    End Sub

    Private Sub DetailsStarten()
        ' 2012.03.16 Neues Formular zur Auswahl des Umfangs zu Detailauswelung mit Messageboxes
        Try
            ' The dialog edits clsParameter in place; AbschlussDetailsDrucken then receives those
            ' settings, whichever way the dialog was closed.
            Dim clsParameter As New clsDaten_AbschlussDetailParameter
            Dim frmParameter As New AbschlussDetailsParameter(clsParameter)
            frmParameter.ShowDialog()
            Row_AbschlussDaten.AbschlussDetailsDrucken(clsParameter)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ArtikelAuswertungStarten()
        Dim objAccess As New EvrovanWpfAccessAufruf
        objAccess.RunFunctionWithArgs("ToDoNachAbschluss_ArtikelAusWertung", KassenNr, VonDatum, BisDatum, 0, 0, 0, AbschlussNr, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        Thread.Sleep(500)
        frmCtrls.AbschlussFensterNachVorne()
        frmCtrls.AbschlussFensterNachVorne()
    End Sub

    Private Sub ECAbschlussStarten()
        ' Only the first button (return value 6) starts the terminal's day closing; any other
        ' answer leaves the terminal untouched.
        If EvrovanWpfMsgBox.Show("clsUIAbschluss", "EC Abschluss starten", "Soll der Abschluss des EC Cash Gerätes gestartet werden?", "Abschluss EC-Gerät", "EC Abschluss starten", "Abbrechen") = 6 Then
            Dim objEasyZVT As New EasyZVT
            objEasyZVT.StarteTagesAbschluss()
        End If
    End Sub
    ''' <summary>
    ''' Full closing sequence: required cashier, a row of confirmation prompts that can each abort,
    ''' choice of preview or direct print, saving, printing and the follow-up tasks. Nothing is
    ''' stored until the print mode has been chosen.
    ''' </summary>
    Private Sub AbschlussStarten()
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss durchführen wurde geklickt")

        Try
            ' A cashier must be chosen; because Init resets Kassierer to 0, this stops every
            ' attempt until the user picks someone in the window.
            If Kassierer = 0 Then
                EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, Bitte wählen wählen Sie den Mitarbeiter, der den Abschluss durchgeführt hat?", "Mitarbeiter fehlt", "Mitarbeiter wählen", "")
                PersonalFocusSetzen = False
                PersonalFocusSetzen = True
                Return
            End If

            Dim iAntwort As Integer = 0

            ' A visible check protocol means the plausibility check failed; the first button
            ' "Abbrechen" (6) stops, continuing writes a critical log entry with the register
            ' number.
            If PrüfProtokollAnzeigen = Visibility.Visible Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, es wurden Buchungsfehler gefunden (siehe Anzeige rechte Seite). Wirklich fortsetzen?", "Buchungsfehler entdeckt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz Fehler durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If
            'Wenn Bargeld NULL ist und noch nichts gezählt wurde
            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag) Then
                ' An empty counted cash amount only leads to a prompt on register 99; other
                ' registers continue without asking.
                If KassenNr = 99 Then
                    If EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, es wurde kein Bargeld gezählt. Wirklich fortsetzen?", "Bitte zählen Sie die Kasse", "Abbrechen", "Abschluss fortsetzen") = 6 Then Exit Sub
                Else
                    'Tu nichts
                End If
            End If

            ' This and the following payment checks warn only when the actual amount is empty
            ' while an expected amount exists; And evaluates both sides. E.g. expected Telecash
            ' 120 with an empty actual amount prompts, while expected 0 with an empty actual
            ' amount does not. The first button (6) cancels, continuing logs a critical entry.
            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag_Telecash) And Not UtilDouble.NumLeer(objSollBetraege.Soll_Betrag_Telecash) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, der Telecash-Betrag wurde nicht ausgefüllt. Wirklich fortsetzen?", "Telecash-Betrag nicht befüllt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz fehlender Telecash-Eingabe durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If

            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag_BuecherScheck) And Not UtilDouble.NumLeer(objSollBetraege.Soll_Betrag_BuecherScheck) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, der Bücherscheck-Betrag wurde nicht ausgefüllt. Wirklich fortsetzen?", "Bücherscheck-Betrag nicht ausgefüllt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz fehlender Bücherscheck-Eingabe durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If
            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag_Last) And Not UtilDouble.NumLeer(objSollBetraege.Soll_Betrag_Last) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, der Lastschrift-Betrag wurde nicht ausgefüllt. Wirklich fortsetzen?", "Lastschrift-Betrag nicht ausgefüllt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz fehlender Lastschrift-Eingabe durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If

            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag_Maestro) And Not UtilDouble.NumLeer(objSollBetraege.Soll_Betrag_Maestro) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, der KrediMaestrotkarten-Betrag wurde nicht ausgefüllt. Wirklich fortsetzen?", "Maestrokarten-Betrag nicht ausgefüllt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz fehlender Maestrokarten-Eingabe durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If
            If UtilDouble.NumLeer(objGezaehlt.Ist_Betrag_Kredit) And Not UtilDouble.NumLeer(objSollBetraege.Soll_Betrag_Kredit) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, der Kreditkarten-Betrag wurde nicht ausgefüllt. Wirklich fortsetzen?", "Kreditkarten-Betrag nicht ausgefüllt", "Abbrechen", "Abschluss fortsetzen")
                If iAntwort = 6 Then Exit Sub
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss wurde trotz fehlender Kreditkarten-Eingabe durchgeführt:" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
            End If

            ' Here the first button "Abschöpfung vergessen" aborts and is logged; continuing logs
            ' a critical entry that the closing was made without an Abschöpfung.
            If UtilDouble.NumLeer(m_objGezählt.Abschöpfung) Then
                iAntwort = EvrovanWpfMsgBox.Show("Kasse", "Abschluss", "Achtung, Es wurde kein Abschöpfungsbetrag eingetragen. Wirklich fortsetzen?", "Abschöpfung nicht ausgefüllt", "Abschöpfung vergessen", "Keine Abschöpfung", Nothing, Nothing, Nothing, Nothing, Nothing, EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze)

                If iAntwort = 6 Then
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss Abschöpfung vergessen beantwortet mit nein!" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
                    Exit Sub
                Else
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Abschluss ohne Abschöpfung abgeschlossen" & KassenNr.ToString, ProgLog.Wichtigkeit.kritisch)
                End If
            End If

            Dim VorschauWurdeGeklickt As Boolean = False
            Dim iAbschlussSteuerung As Integer = 6
            ' 2011.08.18 Abschluss auch ohne Voransicht für große Datenmengen nach Filialmodul Anpassung
            iAbschlussSteuerung = EvrovanWpfMsgBox.Show("Kasse_Abschluss", "Drucken", "Kassenabschluss ausgeben", "Drucken Abschluss", "Vorschau", "Drucker", "Abbrechen", Nothing, Nothing)

            ' 2014.01.10 nur wenn der Button <Abschluss Drucken> geklickt wurden ist der Kassenabschluss ordentlich abgeschlossen worden.
            Select Case iAbschlussSteuerung
                Case vbYes 'Vorschau
                    VorschauWurdeGeklickt = True
                Case vbNo 'Drucken
                    VorschauWurdeGeklickt = False
                Case 0, vbCancel
                    Return
            End Select

            ' Speichern(True) also writes the next opening balance to the register, books the
            ' closing receipt and may create the TSS export, so from this point the closing is
            ' stored even if the later printing questions are answered with no.
            ToDoVorAbschluss()
            Speichern(True)

            ' Gefundene, verkaufte Gutsscheine abrufen
            If Not Belletra.Basis.Variables.GlobalVar.Filialmodul_Gutschein_Offline Then
                Belletra.Basis.GutscheinOnline.loadGutschriften(Belletra.Basis.GutscheinOnline.GutscheinErledigtEnum.Both, VonDatum:=VonDatum, BisDatum:=BisDatum)
            End If

            'Abschlussdaten zum Drucken füllen
            Dim objAufbereiten As New AbschlussDatenAufbereiten(KassenNr, -1, VonDatum, BisDatum)
            ' Builds the print data for this register and period before the report is produced.
            objAufbereiten.KassenAbschlussDatenFuellenZweiteSeite(False)
            AbschlussDrucken(VorschauWurdeGeklickt)

            ' vbNo is the second button "Druck wiederholen", which prints once more in the same
            ' mode; only one repeat is offered.
            If EvrovanWpfMsgBox.Show("", "", "Abschluss wurde gedruckt", "Bitte Ausdruck prüfen", "Alles OK", "Druck wiederholen") = vbNo Then
                AbschlussDrucken(VorschauWurdeGeklickt)
            End If

            If VorschauWurdeGeklickt = True Then
                If EvrovanWpfMsgBox.Show("", "", "Abschluss gedruckt?", "Haben Sie den Kassenabschluss über die Vorschau auf dem Drucker ausgegeben", "Ja", "Nein- nur Vorschau") = 6 Then
                    ToDoNachAbschluss()
                Else
                    EvrovanWpfMsgBox.Show("", "", "Abschluss muss gedruckt werden", "Bitte vergessen Sie nicht den Abschluss auf dem Drucker auszugeben", "OK", "")
                End If
            Else
                ToDoNachAbschluss()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Copies Rows(0) of an existing closing into this object and its three helpers, the reverse of
    ''' Speichern; only AbschlussWerteErmittlen calls it, after the record for the period was found.
    ''' </summary>
    Private Sub PropertiesBesetzen()
        Try
            BeimLaden = True
            ' BeimLaden is raised first so the helpers' value-change handlers skip their work
            ' during the bulk copy.
            objGezaehlt.Abschöpfung = Row_AbschlussDaten.Rows(0).Abschöpfung
            ' 2013.07.26. Abfrage für die MessageBox einf:gen
            If UtilDouble.NumLeer(Row_AbschlussDaten.Rows(0).Anfang) Then

                If EvrovanWpfMsgBox.Show("Kasse", "AnschlussAnfang", "Der Anfangsbestand in den gepeicherten Daten ist 0.", "Anfang 0", "Aktualisieren", "Ist Ok so") = 6 Then
                Else
                    AnfangsBestand = Row_AbschlussDaten.Rows(0).Anfang
                End If
            Else
                AnfangsBestand = Row_AbschlussDaten.Rows(0).Anfang
            End If
            objStatistik.Anzahl_Kunden = Row_AbschlussDaten.Rows(0).AnzahlKunden = objStatistik.Anzahl_Kunden
            objStatistik.Auszahlungen = Row_AbschlussDaten.Rows(0).Auszahlungen = objStatistik.Auszahlungen

            objGezaehlt.Ist_Betrag = Row_AbschlussDaten.Rows(0).Bar = objGezaehlt.Ist_Betrag
            Bemerkung = Row_AbschlussDaten.Rows(0).Bemerkung
            objStatistik.Umsatz_Besorgung = Row_AbschlussDaten.Rows(0).BesorgungsUmsatz
            objStatistik.Rechnungen = Row_AbschlussDaten.Rows(0).BezahlteRechnungen
            objSollBetraege.Soll_Anz_BuecherScheck = Row_AbschlussDaten.Rows(0).Bücherschecks_Anz
            objSollBetraege.Soll_Betrag_BuecherScheck = Row_AbschlussDaten.Rows(0).Bücherschecks_Soll
            objStatistik.Einzahlungen = Row_AbschlussDaten.Rows(0).Einzahlungen
            objGezaehlt.Ist_Betrag_BuecherScheck = Row_AbschlussDaten.Rows(0).Bücherschecks_Ist
            objGezaehlt.Differenz_Betrag = Row_AbschlussDaten.Rows(0).Differenz
            objGezaehlt.Anz_10Cent = Row_AbschlussDaten.Rows(0).Cent_10Anz
            objGezaehlt.Anz_10Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_10Anz_Rolle
            objGezaehlt.Anz_Cent = Row_AbschlussDaten.Rows(0).Cent_1Anz
            objGezaehlt.Anz_Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_1Anz_Rolle
            objGezaehlt.Anz_20Cent = Row_AbschlussDaten.Rows(0).Cent_20Anz
            objGezaehlt.Anz_20Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_20Anz_Rolle
            objGezaehlt.Anz_2Cent = Row_AbschlussDaten.Rows(0).Cent_2Anz
            objGezaehlt.Anz_2Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_2Anz_Rolle
            objGezaehlt.Anz_50Cent = Row_AbschlussDaten.Rows(0).Cent_50Anz
            objGezaehlt.Anz_50Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_50Anz_Rolle
            objGezaehlt.Anz_5Cent = Row_AbschlussDaten.Rows(0).Cent_5Anz
            objGezaehlt.Anz_5Cent_Rolle = Row_AbschlussDaten.Rows(0).Cent_5Anz_Rolle
            objGezaehlt.Anz_100Euro = Row_AbschlussDaten.Rows(0).Euro_100Anz
            objGezaehlt.Anz_10Euro = Row_AbschlussDaten.Rows(0).Euro_10Anz
            objGezaehlt.Anz_Euro = Row_AbschlussDaten.Rows(0).Euro_1Anz
            objGezaehlt.Anz_Euro_Rolle = Row_AbschlussDaten.Rows(0).Euro_1Anz_Rolle
            objGezaehlt.Anz_200Euro = Row_AbschlussDaten.Rows(0).Euro_200Anz
            objGezaehlt.Anz_20Euro = Row_AbschlussDaten.Rows(0).Euro_20Anz
            objGezaehlt.Anz_2Euro = Row_AbschlussDaten.Rows(0).Euro_2Anz
            objGezaehlt.Anz_2Euro_Rolle = Row_AbschlussDaten.Rows(0).Euro_2Anz_Rolle
            objGezaehlt.Anz_50Euro = Row_AbschlussDaten.Rows(0).Euro_50Anz
            objGezaehlt.Anz_5Euro = Row_AbschlussDaten.Rows(0).Euro_5Anz
            objStatistik.Gutscheine = Row_AbschlussDaten.Rows(0).Gutscheine
            objStatistik.Gutschriften = Row_AbschlussDaten.Rows(0).Gutschriften
            ' Stored Ist column; this is the last assignment to Ist_Betrag in this method, so this
            ' is the value that remains.
            objGezaehlt.Ist_Betrag = Row_AbschlussDaten.Rows(0).Ist
            objSollBetraege.Soll_Anz_Kredit = Row_AbschlussDaten.Rows(0).Kreditkarten_Anz
            objGezaehlt.Ist_Betrag_Kredit = Row_AbschlussDaten.Rows(0).Kreditkarten_Ist
            objSollBetraege.Soll_Betrag_Kredit = Row_AbschlussDaten.Rows(0).Kreditkarten_Soll
            objSollBetraege.Soll_Anz_Maestro = Row_AbschlussDaten.Rows(0).Maestro_Anz
            objGezaehlt.Ist_Betrag_Maestro = Row_AbschlussDaten.Rows(0).Maestro_Ist
            objSollBetraege.Soll_Betrag_Maestro = Row_AbschlussDaten.Rows(0).Maestro_Soll
            objStatistik.Umsatz_Laden = Row_AbschlussDaten.Rows(0).LadenUmsatz
            objSollBetraege.Soll_Betrag_Last = Row_AbschlussDaten.Rows(0).Lastschriften_Anz
            objGezaehlt.Ist_Betrag_Last = Row_AbschlussDaten.Rows(0).Lastschriften_Ist
            objSollBetraege.Soll_Betrag_Last = Row_AbschlussDaten.Rows(0).Lastschriften_Soll
            objSollBetraege.Soll_Betrag = Row_AbschlussDaten.Rows(0).Soll
            objSollBetraege.Soll_Betrag_Telecash = Row_AbschlussDaten.Rows(0).Telecash_Anz
            objGezaehlt.Ist_Betrag_Telecash = Row_AbschlussDaten.Rows(0).Telecash_Ist
            objSollBetraege.Soll_Betrag_Telecash = Row_AbschlussDaten.Rows(0).Telecash_Soll
            objStatistik.Artikel_Halb = Row_AbschlussDaten.Rows(0).Umsatz_Halb
            objStatistik.Artikel_Ohne = Row_AbschlussDaten.Rows(0).Umsatz_Ohne
            objStatistik.Artikel_Voll = Row_AbschlussDaten.Rows(0).Umsatz_Voll


            objStatistik.ŔabattBetrag_Voll = Row_AbschlussDaten.Rows(0).RabattBetrag_Voll
            objStatistik.ŔabattBetrag_Halb = Row_AbschlussDaten.Rows(0).RabattBetrag_Halb
            objStatistik.ŔabattBetrag_Ohne = Row_AbschlussDaten.Rows(0).RabattBetrag_Ohne

            ' The stored Vortrag becomes the new opening balance shown by the counting helper,
            ' which Speichern and AnfangsBestandBeiKasseSetzen later write back.
            objGezaehlt.AnfangsBestand_Neu = Row_AbschlussDaten.Rows(0).Vortrag
            ' BeimLaden is cleared before the recalculation so the cash total is computed once
            ' from all loaded counts.
            BeimLaden = False
            objGezaehlt.Gesamt_BargeldBerechnen()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Aktuelle Eigenschaften in Row_AbschlussDaten übertragen und speichern
    ''' </summary>
    Private Sub Speichern(Optional ByVal AnfangsBestandSetzen As Boolean = True)
        Try
            Row_AbschlussDaten.Rows(0).BelegDatum = BelegDatum
            ' Geändert counts saves; Null is read as 0, so the first save stores 1 and a stored 4
            ' becomes 5.
            Row_AbschlussDaten.Rows(0).Geändert = UtilInt.NZ(Row_AbschlussDaten.Rows(0).Geändert, 0) + 1
            Row_AbschlussDaten.Rows(0).Abschöpfung = objGezaehlt.Abschöpfung
            Row_AbschlussDaten.Rows(0).Anfang = AnfangsBestand
            Row_AbschlussDaten.Rows(0).AnzahlKunden = objStatistik.Anzahl_Kunden
            Row_AbschlussDaten.Rows(0).Auszahlungen = objStatistik.Auszahlungen
            Row_AbschlussDaten.Rows(0).Auszahlungen_Halb = objStatistik.Auszahlungen_Halb
            Row_AbschlussDaten.Rows(0).Auszahlungen_Ohne = objStatistik.Auszahlungen_Ohne
            Row_AbschlussDaten.Rows(0).Auszahlungen_Voll = objStatistik.Auszahlungen_Voll

            ' Bar stores the computed total of the counted notes and coins, while the entered
            ' actual amount goes to the Ist column further down.
            Row_AbschlussDaten.Rows(0).Bar = objGezaehlt.Gesamt_BarGeld
            Row_AbschlussDaten.Rows(0).Bemerkung = Bemerkung
            Row_AbschlussDaten.Rows(0).BesorgungsUmsatz = objStatistik.Umsatz_Besorgung
            Row_AbschlussDaten.Rows(0).BezahlteRechnungen = objStatistik.Rechnungen
            Row_AbschlussDaten.Rows(0).Bücherschecks_Anz = objSollBetraege.Soll_Anz_BuecherScheck
            Row_AbschlussDaten.Rows(0).Bücherschecks_Ist = objGezaehlt.Ist_Betrag_BuecherScheck
            Row_AbschlussDaten.Rows(0).Bücherschecks_Soll = objSollBetraege.Soll_Betrag_BuecherScheck
            Row_AbschlussDaten.Rows(0).Cent_10Anz = objGezaehlt.Anz_10Cent
            Row_AbschlussDaten.Rows(0).Cent_10Anz_Rolle = objGezaehlt.Anz_10Cent_Rolle
            Row_AbschlussDaten.Rows(0).Cent_1Anz = objGezaehlt.Anz_Cent
            Row_AbschlussDaten.Rows(0).Cent_1Anz_Rolle = objGezaehlt.Anz_Cent_Rolle
            Row_AbschlussDaten.Rows(0).Cent_20Anz = objGezaehlt.Anz_20Cent
            Row_AbschlussDaten.Rows(0).Cent_20Anz_Rolle = objGezaehlt.Anz_20Cent_Rolle
            Row_AbschlussDaten.Rows(0).Cent_2Anz = objGezaehlt.Anz_2Cent
            Row_AbschlussDaten.Rows(0).Cent_2Anz_Rolle = objGezaehlt.Anz_2Cent_Rolle
            Row_AbschlussDaten.Rows(0).Cent_50Anz = objGezaehlt.Anz_50Cent
            Row_AbschlussDaten.Rows(0).Cent_50Anz_Rolle = objGezaehlt.Anz_50Cent_Rolle
            Row_AbschlussDaten.Rows(0).Cent_5Anz = objGezaehlt.Anz_5Cent
            Row_AbschlussDaten.Rows(0).Cent_5Anz_Rolle = objGezaehlt.Anz_5Cent_Rolle
            Row_AbschlussDaten.Rows(0).Differenz = objGezaehlt.Differenz_Betrag
            Row_AbschlussDaten.Rows(0).Einzahlungen = objStatistik.Einzahlungen
            Row_AbschlussDaten.Rows(0).Euro_100Anz = objGezaehlt.Anz_100Euro
            Row_AbschlussDaten.Rows(0).Euro_10Anz = objGezaehlt.Anz_10Euro
            Row_AbschlussDaten.Rows(0).Euro_1Anz = objGezaehlt.Anz_Euro
            Row_AbschlussDaten.Rows(0).Euro_1Anz_Rolle = objGezaehlt.Anz_Euro_Rolle
            Row_AbschlussDaten.Rows(0).Euro_200Anz = objGezaehlt.Anz_200Euro
            Row_AbschlussDaten.Rows(0).Euro_20Anz = objGezaehlt.Anz_20Euro
            Row_AbschlussDaten.Rows(0).Euro_2Anz = objGezaehlt.Anz_2Euro
            Row_AbschlussDaten.Rows(0).Euro_2Anz_Rolle = objGezaehlt.Anz_2Euro_Rolle
            ' The 500-euro count is always written as 0 and is not read back by
            ' PropertiesBesetzen.
            Row_AbschlussDaten.Rows(0).Euro_500Anz = 0
            Row_AbschlussDaten.Rows(0).Euro_50Anz = objGezaehlt.Anz_50Euro
            Row_AbschlussDaten.Rows(0).Euro_5Anz = objGezaehlt.Anz_5Euro
            Row_AbschlussDaten.Rows(0).Gutscheine = objStatistik.Gutscheine
            Row_AbschlussDaten.Rows(0).Gutschriften = objStatistik.Gutschriften
            Row_AbschlussDaten.Rows(0).Ist = objGezaehlt.Ist_Betrag
            Row_AbschlussDaten.Rows(0).KassenNr = KassenNr
            Row_AbschlussDaten.Rows(0).Kreditkarten_Anz = objSollBetraege.Soll_Anz_Kredit
            Row_AbschlussDaten.Rows(0).Kreditkarten_Ist = objGezaehlt.Ist_Betrag_Kredit
            Row_AbschlussDaten.Rows(0).Kreditkarten_Soll = objSollBetraege.Soll_Betrag_Kredit
            Row_AbschlussDaten.Rows(0).Maestro_Anz = objSollBetraege.Soll_Anz_Maestro
            Row_AbschlussDaten.Rows(0).Maestro_Ist = objGezaehlt.Ist_Betrag_Maestro
            Row_AbschlussDaten.Rows(0).Maestro_Soll = objSollBetraege.Soll_Betrag_Maestro
            Row_AbschlussDaten.Rows(0).LadenUmsatz = objStatistik.Umsatz_Laden
            ' CInt rounds half to even, so 37.5 becomes 38 and 36.5 becomes 36; a value outside
            ' the Integer range throws and ends Speichern in its Catch before the row is saved.
            Row_AbschlussDaten.Rows(0).Lastschriften_Anz = CInt(objSollBetraege.Soll_Betrag_Last)
            Row_AbschlussDaten.Rows(0).Lastschriften_Ist = objGezaehlt.Ist_Betrag_Last
            Row_AbschlussDaten.Rows(0).Lastschriften_Soll = objSollBetraege.Soll_Betrag_Last
            ' Timestamp of this save, separate from the BelegDatum set at the start.
            Row_AbschlussDaten.Rows(0).LetzteÄnderung = Now
            Row_AbschlussDaten.Rows(0).Soll = objSollBetraege.Soll_Betrag
            Row_AbschlussDaten.Rows(0).Telecash_Anz = objSollBetraege.Soll_Anz_Telecash
            Row_AbschlussDaten.Rows(0).Telecash_Ist = objGezaehlt.Ist_Betrag_Telecash
            Row_AbschlussDaten.Rows(0).Telecash_Soll = objSollBetraege.Soll_Betrag_Telecash
            Row_AbschlussDaten.Rows(0).Umsatz_Halb = objStatistik.Artikel_Halb
            Row_AbschlussDaten.Rows(0).Umsatz_Ohne = objStatistik.Artikel_Ohne
            Row_AbschlussDaten.Rows(0).Umsatz_Voll = objStatistik.Artikel_Voll

            Row_AbschlussDaten.Rows(0).RabattBetrag_Voll = objStatistik.ŔabattBetrag_Voll
            Row_AbschlussDaten.Rows(0).RabattBetrag_Halb = objStatistik.ŔabattBetrag_Halb
            Row_AbschlussDaten.Rows(0).RabattBetrag_Ohne = objStatistik.ŔabattBetrag_Ohne


            Row_AbschlussDaten.Rows(0).VonDatum = VonDatum
            Row_AbschlussDaten.Rows(0).Vortrag = objGezaehlt.AnfangsBestand_Neu
            ' This BisDatum already includes the extra minute added by the property getter.
            Row_AbschlussDaten.Rows(0).BisDatum = BisDatum
            Row_AbschlussDaten.Rows(0).PruefProtokoll = UtilString.NZ(PruefProtokoll, "")
            Row_AbschlussDaten.Rows(0).Speichern()
            ' The ID is read after saving so a newly inserted row's key is known;
            ' AnfangsBestandBeiKasseSetzen passes it to the closing receipt, so it must run after
            ' this line.
            ID = Row_AbschlussDaten.Rows(0).ID
            If AnfangsBestandSetzen Then AnfangsBestandBeiKasseSetzen()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Anfangsbestand für nächsten Tag bei der entsprechenden Kasse speichern
    ''' </summary>
    Private Sub AnfangsBestandBeiKasseSetzen()
        Try
            Dim objKasse As New clsDaten_Kassen(KassenNr)
            objKasse.Get_Kasse()
            ' AnfangsBestand_Neu becomes the register's stored start balance, which Init reads for
            ' the next closing.
            objKasse.Rows(0).AnfangsBestand = objGezaehlt.AnfangsBestand_Neu
            objKasse.Rows(0).Speichern()
            Dim objDBBeleg As New clsDaten_Belege
            objDBBeleg.KassenNr = KassenNr
            objDBBeleg.Kassierer = Me.Kassierer
            ' The receipt carries the Abschöpfung with a negative sign, e.g. 250 becomes -250,
            ' together with the period, BelegDatum and the closing ID set in Speichern.
            objDBBeleg.AbschlussBelegErstellen(objGezaehlt.Abschöpfung * -1, VonDatum, BisDatum, BelegDatum, ID)

            ' Runs only when KassenSichV is active and the TSS version is V2; And evaluates both
            ' sides.
            If VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv And GlobalVar.Fiskaly_TssVersion = Belletra.Basis.GlobaleVariablen.TssVersionType.TssVersionV2 Then
                Dim objClient As Belletra.POS.FiskalyConnector.FiskalyClient
                objClient = KassenSichV.getClient(GlobalVar.Fiskaly_TssVersion)
                Dim Pfad As String = App.ProgPfad.DatenPfad & "Kasse\Abschluss"
                ' Exports from VonDatum to the current time, not to BisDatum, into the
                ' Kasse\Abschluss folder below the data path, passing AbschlussNr as text.
                Dim obj As Belletra.POS.FiskalyConnector.Datenklassen.FiskalyExport = objClient.CreateTarExport(GlobalVar.Fiskaly_TssID, objClient.getClientId(KassenNr), VonDatum, Now, Pfad, CStr(AbschlussNr), Nothing)
                ' Only a returned export with an ID is recorded, which saves Rows(0) a second time
                ' after Speichern.
                If Not obj Is Nothing AndAlso Not obj.Id = "" Then
                    Row_AbschlussDaten.Rows(0).TarExportID = UtilString.NZ(obj.Id, "") 'Ergebnis speichern.
                    Row_AbschlussDaten.Rows(0).Speichern()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub AbschöpfungScheine()
        ' Hands the Abschöpfung calculation to the counting helper with the argument True.
        objGezaehlt.AbschöpfungBerechnen(True)
    End Sub

    ''' <summary>
    ''' Receipt number found by the last IsAbschlussBuchungVorhanden call.
    ''' </summary>
    Private m_AbschlussBelegNr As Integer

    Public Function IsAbschlussBuchungVorhanden() As Boolean
        Try
            Dim objVorgänge As New clsDaten_Vorgänge
            objVorgänge.KassenNr = KassenNr
            ' Looks up the closing booking of this register within the period; an empty number
            ' means none exists and the function returns False, and an exception also returns
            ' False after the message.
            m_AbschlussBelegNr = objVorgänge.IsAbschlussBuchungVorhanden_GetBelegNr(VonDatum, BisDatum)
            Return Not UtilInt.NumLeer(m_AbschlussBelegNr)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Must run after the constructor and Init, because it uses the record and the helpers they
    ''' create. An existing closing for the period is loaded, recalculated, saved and copied into
    ''' the properties; otherwise a new closing is created.
    ''' </summary>
    Public Sub AbschlussWerteErmittlen() 'erst aufrufen wenn alle Eigenschaften gesetzt sind.

        Try
            Row_AbschlussDaten.KassenNr = KassenNr
            Row_AbschlussDaten.Kassierer = Kassierer
            Row_AbschlussDaten.VonDatum = VonDatum
            Row_AbschlussDaten.BisDatum = BisDatum
            BeimLaden = False
            ' When the date lookup reports a closing but loading it fails, the user is warned and
            ' a new closing is created instead.
            If Row_AbschlussDaten.AbschlussVorhanden_Datum = True Then
                If Row_AbschlussDaten.Get_Abschluss_Datum Then
                    AbschlussNr = Row_AbschlussDaten.Rows(0).AbschlussNr
                    'Berechnen der Werte
                    Row_AbschlussDaten.SollWerteBerechnen()
                    Row_AbschlussDaten.Rows(0).Speichern()
                    PropertiesBesetzen()
                Else
                    EvrovanWpfMsgBox.Show("Abschluss", "WerteErmiteln", "Die Abschlussdaten sind inkonsistent. Es wird eine neue Abschlussbuchung generiert. Bitte melden Sie sich bei unserem Support", "Abschlussdaten inkonsistent", "OK")
                    ' Neu returns the new AbschlussNr; the new record starts from the current
                    ' AnfangsBestand and BelegDatum.
                    AbschlussNr = Row_AbschlussDaten.Neu(AnfangsBestand, BelegDatum)
                End If
            Else
                AbschlussNr = Row_AbschlussDaten.Neu(AnfangsBestand, BelegDatum)
            End If


            ' The expected-amounts helper receives the record again before it shows its amounts,
            ' so it reads the closing that was just loaded or created.
            objSollBetraege.Row_AbschlussDaten = Row_AbschlussDaten
            objSollBetraege.SollBeträge_Anzeigen()
            objStatistik.Werte_Ermitteln()
            PrüfProtokollAnzeigen = Visibility.Hidden
            KundenVerlaufAnzeigen = Visibility.Hidden
            ' Hidden and then Visible gives two notifications, so the customer history view
            ' refreshes even when it was already visible.
            KundenVerlaufAnzeigen = Visibility.Visible
            Dim o_Parameter As New AbschlussDaten
            o_Parameter.ZahlungsArt = -1
            o_Parameter.Von_Datum = VonDatum
            o_Parameter.Bis_Datum = BisDatum
            o_Parameter.KassenNr = KassenNr
            Dim s_Check As String = ""
            ' KasseAufPlausiPrüfen fills s_Check; on failure the text replaces the customer
            ' history and PrüfProtokollAnzeigen becomes Visible, which AbschlussStarten treats as
            ' a booking error.
            If Not o_Parameter.KasseAufPlausiPrüfen(s_Check) Then ' Check auf Kasse
                KundenVerlaufAnzeigen = Visibility.Hidden
                PrüfProtokollAnzeigen = Visibility.Visible
                PruefProtokoll = s_Check
            End If
            ' In this mode the electronic payment inputs are disabled, so the actual amounts are
            ' copied from the expected ones and the empty-amount prompts in AbschlussStarten do
            ' not fire for these three.
            If globalVorgaben.ElektronischeUmsätzeNachMWST Then
                objGezaehlt.Ist_Betrag_Telecash = objSollBetraege.Soll_Betrag_Telecash
                objGezaehlt.Ist_Betrag_Kredit = objSollBetraege.Soll_Betrag_Kredit
                objGezaehlt.Ist_Betrag_Maestro = objSollBetraege.Soll_Betrag_Maestro

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

#Region "INotifyPropertyChanged Members"

    ''' <summary>
    ''' The private event implements INotifyPropertyChanged.PropertyChanged, so WPF bindings
    ''' subscribe through the interface.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Exposed through IAbschlussForm so code holding the interface can raise notifications for
    ''' this object by property name.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String) Implements IAbschlussForm.PropertyChanged
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region


    ''' <summary>
    ''' Prepares the window state: opens the drawer, builds the closing record and the three helpers
    ''' from the key values the constructor has already set, and loads the register's opening
    ''' balance.
    ''' </summary>
    Private Sub Init()
        Try

            ' The cash drawer is opened every time a closing object is built.
            DiverseFunktionen.KassenSchubladeÖffnen()
            AbschlussFormEnabled = True
            colAbschlussBemerkungen = globalVorgaben.GetAbschlussBemerkungenCollection
            ' The record gets the current keys, so KassenNr, Kassierer and both dates must be set
            ' before Init; BisDatum arrives with the getter's extra minute.
            Row_AbschlussDaten = New clsDaten_AbschlussDaten
            Row_AbschlussDaten.KassenNr = KassenNr
            Row_AbschlussDaten.Kassierer = Kassierer
            Row_AbschlussDaten.VonDatum = VonDatum
            Row_AbschlussDaten.BisDatum = BisDatum
            ' The helpers receive this instance, and the expected-amounts helper also the record,
            ' so all three share the same state.
            objGezaehlt = New clsUIAbschlussGezählt(Me)
            objStatistik = New clsUIAbschlussStatistik(Me)
            objSollBetraege = New clsUIAbschlussSoll(Me, Row_AbschlussDaten)
            Row_KassenDaten = New clsDaten_Kassen
            Row_KassenDaten.KassenNr = KassenNr
            Row_KassenDaten.Get_Kasse()
            ' A Null opening balance on the register is read as 0.
            AnfangsBestand = UtilDouble.NZ(Row_KassenDaten.Rows(0).AnfangsBestand, 0)
            ' The cashier is reset after its value was copied into the record, so the user must
            ' choose one in the window; the setter raises no notification for 0.
            Kassierer = 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub
    Public Property AbschlussGesperrt As Boolean = False
    Private Property BeimInit As Boolean
    Public Sub New(ByVal KassenNr As Integer, ByVal Kassierer As Integer, ByVal VonDatum As Date, ByVal BisDatum As Date)
        Try
            ' BeimInit is True only while the constructor runs.
            BeimInit = True

            ' The keys are set before Init because Init copies them into the new record.
            Me.KassenNr = KassenNr
            Me.Kassierer = Kassierer
            Me.VonDatum = VonDatum
            Me.BisDatum = BisDatum
            ' Set before Init, so with the global statistics setting on, Werte_Ermitteln runs on
            ' an objStatistik created on demand, which Init then replaces.
            MitStatistik = VorgabenVerwalten.globalVorgaben.KasseStatistikAnzeigen
            AbschlussGesperrt = False
            Init()
            BeimInit = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

End Class
