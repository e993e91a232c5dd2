' Links the cash-register screen's buttons to the main view model: it attaches a customer address
' to the open receipt, counts that customer's reservations that have an assigned quantity, and
' pulls them into the receipt as search terms. Most buttons are reached through ICommand
' properties that are created on first read and then cached; some run handlers here, others
' forward to the menu-call object. The constructor sets the starting visibility and flag state and
' then calls InitBasic. The nested F_Tasten_Verarbeiten class acts on the main object through a
' back-reference to cancel, park or reprint receipts and to edit or delete positions. The
' reservation methods read the customer number from objBelegeDaten.Rows(0), so that receipt row
' must exist first.
Option Explicit On

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports LiBraS.Artikel

Imports Microsoft.Win32


Imports Quatero


Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Kasse.Daten.clsDaten_Belege

#Region "F-Tasten-Funktionen"

Partial Public Class clsUiKasseMain
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Returns True only when the customer on receipt row 0 has more than MehrAls reservation
    ''' detail rows with MengeZugewiesen &gt; 0. For example, 3 rows with MehrAls = 1 gives Anzahl
    ''' 2, so the button is enabled with the label "2 Reserv. in Kasse". If there is no customer
    ''' number, or Anzahl is 0 or less, the button keeps its default state and the result is False.
    ''' Any exception, including a missing row 0, is shown in a message box and also returns False.
    ''' </summary>
    Private Function CheckObKundenreservierungDa(Optional ByVal MehrAls As Integer = 0) As Boolean
        Dim Gefunden As Boolean
        Try
            Dim Vorhanden As Boolean = False
            ' The button is reset first so that a count from an earlier customer cannot remain
            ' when this customer has no reservations.
            btnAbholfachInKasseDefaultSetzen()
            Gefunden = False
            If Not UtilInt.NumLeer(CType(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer) Then
                Dim strSQL As String = "Select Artikel_KundenReservierung_Details.VorgangNr as VorgangNr, LfdNr,KundenNr From " & vbCrLf &
                    "                                    Artikel_KundenReservierung_Details " & vbCrLf &
                    "                                    Inner Join Artikel_KundenReservierung ON (Artikel_KundenReservierung_Details.VorgangNr=Artikel_KundenReservierung.VorgangNr)" & vbCrLf &
                    "                                    WHERE Artikel_KundenReservierung_Details.MengeZugewiesen>0 And KundenNr=" & CType(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer
                Dim tblReservierungen As DataTable = Vorgabewerte.SqlConnector.GetData(strSQL)
                ' MehrAls is subtracted from the row count before the check; with the default 0,
                ' every matching row counts.
                Dim Anzahl As Integer = tblReservierungen.Rows.Count - MehrAls
                If Anzahl > 0 Then
                    AbholfachEnabled = True
                    AbholfachLable = Anzahl.ToString() & " Reserv. in Kasse"
                    Gefunden = True
                End If
            End If
            ' Raised on both paths so that the binding reads the button colour again after
            ' AbholfachEnabled may have changed.
            PropertyChanged("btnAbholfachText_Farbe")
        Catch ex As Exception
            MsgBox("CheckObKundenreservierungDa: " & ex.ToString())
            Gefunden = False
        End Try
        Return Gefunden
    End Function

    ''' <summary>
    ''' Default button state: disabled, with the fixed label. It is also applied after reservations
    ''' have been moved into the receipt, so the same reservations cannot be pulled in twice with
    ''' one click.
    ''' </summary>
    Private Sub btnAbholfachInKasseDefaultSetzen()
        AbholfachEnabled = False
        AbholfachLable = "Abholfach in Kasse"
        PropertyChanged("btnAbholfachText_Farbe")
    End Sub

    ''' <summary>
    ''' Runs the same query as CheckObKundenreservierungDa and feeds each row through the normal
    ''' search path. KundenReservierungEinfügen receives no reservation argument, so the value
    ''' reaches it only through SuchBegriff, which must be set before each call. Errors are shown in
    ''' a message box and otherwise ignored.
    ''' </summary>
    Private Sub KundenReservierungenInKasse()
        Dim Gefunden As Boolean
        Dim strSQL As String
        Dim tblReservierungen As DataTable
        Dim Reservierung As String
        Try
            Gefunden = False
            If Not UtilInt.NumLeer(CType(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer) Then
                strSQL = "Select Artikel_KundenReservierung_Details.VorgangNr as VorgangNr, LfdNr,KundenNr From " & vbCrLf &
                    "                                    Artikel_KundenReservierung_Details " & vbCrLf &
                    "                                    Inner Join Artikel_KundenReservierung ON (Artikel_KundenReservierung_Details.VorgangNr=Artikel_KundenReservierung.VorgangNr)" & vbCrLf &
                    "                                    WHERE Artikel_KundenReservierung_Details.MengeZugewiesen>0 And KundenNr=" & CType(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer
                tblReservierungen = Vorgabewerte.SqlConnector.GetData(strSQL)
                Reservierung = ""
                If tblReservierungen.Rows.Count > 0 Then
                    For Each Zeile As DataRow In tblReservierungen.Rows
                        ' The search term is "R" + VorgangNr + LfdNr padded to three digits. For
                        ' example, VorgangNr 4711 and LfdNr 7 give 1007, whose right three
                        ' characters are "007", so the result is "R4711007". An LfdNr of 1000 or
                        ' more keeps only its last three digits.
                        Reservierung = "R" & Zeile("VorgangNr") & UtilString.Right(CStr(Zeile("LfdNr") + 1000), 3)
                        SuchBegriff = Reservierung
                        KundenReservierungEinfügen(True)
                    Next
                    ' Reached only when at least one row was found; with no rows the button state
                    ' is left unchanged.
                    btnAbholfachInKasseDefaultSetzen()
                End If
            End If
        Catch ex As Exception
            MsgBox("KundenReservierungenInKasse: " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' If no customer is assigned yet (the button still reads "Kunde suchen"), the address search
    ''' runs first without the address check, so the reservation query has a customer number to use.
    ''' </summary>
    Public Sub ExecAbholfachInKasse()
        If btnKundenText = "Kunde suchen" Then
            ExecdoAdresseZuordnen(False)
        End If
        KundenReservierungenInKasse()
    End Sub

    ''' <summary>
    ''' The same button does two things depending on its text: it assigns a customer when none is
    ''' set, otherwise it removes the assignment.
    ''' </summary>
    Public Sub ExecdoAdresseZuordnen_Btn()
        If btnKundenText = "Kunde suchen" Then
            ExecdoAdresseZuordnen(True)
        Else
            ExecdoAdresseZuordnungAufheben()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing without a receipt row. Otherwise it hands zero values to KundenInfosInBeleg and
    ''' then returns focus to the search field.
    ''' </summary>
    Public Sub ExecdoAdresseZuordnungAufheben()
        If objBelegeDaten IsNot Nothing AndAlso objBelegeDaten.Rows.Count > 0 Then
            KundenInfosInBeleg(0, 0, True, True, False)
            DoSuchbegriffFocusSetzen(False)
        End If
    End Sub

    ''' <summary>
    ''' Runs only in the Erfassen or Kassieren mode. After the address search, row 0 is saved and
    ''' the reservation count is taken again, so the pick-up button matches the newly assigned
    ''' customer.
    ''' </summary>
    Public Sub ExecdoAdresseZuordnen(Optional ByVal MitPrüfungDerAdresse As Boolean = False)
        If (KassenModus = eModus.Erfassen Or KassenModus = eModus.Kassieren) AndAlso objBelegeDaten IsNot Nothing Then
            AdressDatenSuchen(MitPrüfungDerAdresse, False)
            objBelegeDaten.Rows(0).Speichern()
            CheckObKundenreservierungDa(0)
            DoSuchbegriffFocusSetzen(False)
        End If
    End Sub

    ''' <summary>
    ''' Runs only in the Erfassen mode. After the search window closes, the current row is moved to
    ''' the top, but only if positions exist.
    ''' </summary>
    Private Sub ExecdoArtikelSuchen()
        If KassenModus = eModus.Erfassen AndAlso objBelegeDaten IsNot Nothing Then
            objPositionen.ArtikelSuchFensterÖffnen()
            If PositionenVorhanden() Then
                AktuelleZeileNachOben()
            End If
            DoSuchbegriffFocusSetzen(False)
        End If
    End Sub

    ''' <summary>
    ''' The command is created on the first read and kept in its field, so every binding gets the
    ''' same instance.
    ''' </summary>
    Public ReadOnly Property doArtikelSuchen As ICommand
        Get
            If cmdArtikelSuchen Is Nothing Then
                cmdArtikelSuchen = New UiDelegateCommand(Sub() Me.ExecdoArtikelSuchen())
            End If
            Return cmdArtikelSuchen
        End Get
    End Property

    Public ReadOnly Property doAdresseZuordnen As ICommand
        Get
            If cmdAdresseZuordnen Is Nothing Then
                cmdAdresseZuordnen = New UiDelegateCommand(Sub() Me.ExecdoAdresseZuordnen_Btn())
            End If
            Return cmdAdresseZuordnen
        End Get
    End Property

    Public ReadOnly Property doAbholfachInKasse As ICommand
        Get
            If cmdAbholfachInKasse Is Nothing Then
                cmdAbholfachInKasse = New UiDelegateCommand(Sub() Me.ExecAbholfachInKasse())
            End If
            Return cmdAbholfachInKasse
        End Get
    End Property

    Public ReadOnly Property doGutscheinEinlösen As ICommand
        Get
            If cmdGutscheinEinlösen Is Nothing Then
                cmdGutscheinEinlösen = New UiDelegateCommand(Sub() Me.ExecDoGutscheinEinlösen())
            End If
            Return cmdGutscheinEinlösen
        End Get
    End Property

    ''' <summary>
    ''' The delegate is bound to the object that obj_KasseMain_MenüAufrufe refers to when the
    ''' property is first read. If that field is later replaced, the cached command still calls the
    ''' old object.
    ''' </summary>
    Public ReadOnly Property doArtikelSuche As ICommand
        Get
            If cmdArtikelSuche Is Nothing Then
                Me.cmdArtikelSuche = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoArtikelSuche)
            End If
            Return cmdArtikelSuche
        End Get
    End Property

    Public ReadOnly Property doArtikelStart As ICommand
        Get
            If cmdArtikelStart Is Nothing Then
                Me.cmdArtikelStart = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoArtikelStart)
            End If
            Return cmdArtikelStart
        End Get
    End Property

    Public ReadOnly Property doAbschluss As ICommand
        Get
            If cmdAbschluss Is Nothing Then
                Me.cmdAbschluss = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoAbschluss)
            End If
            Return cmdAbschluss
        End Get
    End Property

    Public ReadOnly Property doListeBelegeDrucken As ICommand
        Get
            If cmdListeBelegeDrucken Is Nothing Then
                Me.cmdListeBelegeDrucken = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoListeBelegeDrucken)
            End If
            Return cmdListeBelegeDrucken
        End Get
    End Property

    Public ReadOnly Property doBelegeDrucken As ICommand
        Get
            If cmdBelegeDrucken Is Nothing Then
                Me.cmdBelegeDrucken = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoBelegeDrucken)
            End If
            Return cmdBelegeDrucken
        End Get
    End Property

    Public ReadOnly Property doAuszahlung As ICommand
        Get
            If cmdAuszahlung Is Nothing Then
                Me.cmdAuszahlung = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoAuszahlung)
            End If
            Return cmdAuszahlung
        End Get
    End Property

    Public ReadOnly Property doEinzahlung As ICommand
        Get
            If cmdEinzahlung Is Nothing Then
                Me.cmdEinzahlung = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoEinzahlung)
            End If
            Return cmdEinzahlung
        End Get
    End Property

    Public ReadOnly Property doBonRueckgabe As ICommand
        Get
            If cmdBelegRueckgabe Is Nothing Then
                Me.cmdBelegRueckgabe = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoBelegRueckgabe)
            End If
            Return cmdBelegRueckgabe
        End Get
    End Property

    Public ReadOnly Property doBelegStorno As ICommand
        Get
            If cmdBelegStorno Is Nothing Then
                Me.cmdBelegStorno = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoBelegStorno)
            End If
            Return cmdBelegStorno
        End Get
    End Property

    Public ReadOnly Property doBelegeAddieren As ICommand
        Get
            If cmddoBelegeAddieren Is Nothing Then
                Me.cmddoBelegeAddieren = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoBelegeAddieren)
            End If
            Return cmddoBelegeAddieren
        End Get
    End Property

    Public ReadOnly Property doTagesUmsatzCheck As ICommand
        Get
            If cmdTagesUmsatzCheck Is Nothing Then
                Me.cmdTagesUmsatzCheck = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecTagesUmsatzCheck)
            End If
            Return cmdTagesUmsatzCheck
        End Get
    End Property

    Public ReadOnly Property doDsfinvkExport As ICommand
        Get
            If cmdDsfinvkExport Is Nothing Then
                Me.cmdDsfinvkExport = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDsfinvkExport)
            End If
            Return cmdDsfinvkExport
        End Get
    End Property

    Public ReadOnly Property doKasseÜbersicht As ICommand
        Get
            If cmdKasseÜbersicht Is Nothing Then
                Me.cmdKasseÜbersicht = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecdoKasseÜbersicht)
            End If
            Return cmdKasseÜbersicht
        End Get
    End Property

    Public ReadOnly Property doKasseÖffnen As ICommand
        Get
            If cmdKasseÖffnen Is Nothing Then
                Me.cmdKasseÖffnen = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoKasseÖffnen)
            End If
            Return cmdKasseÖffnen
        End Get
    End Property

    Public ReadOnly Property doZahlartÄndern As ICommand
        Get
            If cmdZahlArtÄndern Is Nothing Then
                Me.cmdZahlArtÄndern = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoZahlArtÄndern)
            End If
            Return cmdZahlArtÄndern
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other properties, each read creates a new command. All seven GoTo properties
    ''' write it into the one shared field cmdGoToLibrasCall, so the field holds whichever command
    ''' was read last, while each binding keeps the instance it received.
    ''' </summary>
    Public ReadOnly Property doGoToLiBraS As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraS)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSLieferanten As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSLieferanten)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSKunden As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSKunden)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSBestellungen As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSBestellungen)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSSortiment As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSSortiment)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSRechnung As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSRechnung)
            Return cmdGoToLibrasCall
        End Get
    End Property

    Public ReadOnly Property doGoToLiBraSAbo As ICommand
        Get
            Me.cmdGoToLibrasCall = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecGoToLiBraSAbo)
            Return cmdGoToLibrasCall
        End Get
    End Property

    ''' <summary>
    ''' The window may close only while the register is in the Neutral mode.
    ''' </summary>
    Public Function DarfGeschlossenWerden() As Boolean
        Return KassenModus = eModus.Neutral
    End Function

    ''' <summary>
    ''' Register and receipt number are copied to objPositionen before Get_Positionen, which is
    ''' called without arguments.
    ''' </summary>
    Public Sub PositionenSetzen()
        objPositionen.KassenNummer = KassenNr
        objPositionen.BelegNr = BelegNr
        objPositionen.Get_Positionen()
    End Sub

    ''' <summary>
    ''' ArtikelSuchen takes no arguments, so the article key reaches it only through AktHKZ and
    ''' AktBestellnr. Set them before calling it.
    ''' </summary>
    Public Sub ArtikelDetailsAnzeigen(ByVal HKZ As String, ByVal BestellNr As String)
        AktHKZ = HKZ
        AktBestellnr = BestellNr
        objArtikel_DetailsAnzeigen.ArtikelSuchen()
    End Sub

    ''' <summary>
    ''' Overload for lookup by article ident; only AktArtikelIdent is set, and the HKZ and
    ''' order-number fields keep their earlier values.
    ''' </summary>
    Public Sub ArtikelDetailsAnzeigen(ByVal ArtikelIdent As Integer)
        AktArtikelIdent = ArtikelIdent
        objArtikel_DetailsAnzeigen.ArtikelSuchen()
    End Sub

    ''' <summary>
    ''' Skipped in the integrated program mode. Otherwise settings are read from the command-line
    ''' arguments, with a fixed company key used when none is given. The same connection string is
    ''' then given to all three database holders, so they point to one database.
    ''' </summary>
    Private Sub DatenStandOrtZuweisen()
        If Not (Quatero.Basis.App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Integriert) Then
            Dim Init As ProgInit = New ProgInit(Environment.GetCommandLineArgs())
            If IsStringLeer(Init.RegistryFirma) Then
                Init.RegistryFirma = "DORDEREL-Buch"
            End If
            Init.Init()
            LiBraS.Artikel.Datenzugriff.clsDBConnect.ConnectString = SqlConnect.GetConnectionString()
            Belletra.Basis.ObjectHandler.Ressources.SQLConnection.ConnectionString = SqlConnect.GetConnectionString()
            KasseConnect.SetDBConnectString(SqlConnect.GetConnectionString())
        End If
    End Sub

    Private Sub CodeZumTest()
    End Sub

    ''' <summary>
    ''' Sets every flag to its idle value, register number 1 and most panels to AnzeigeAusblenden.
    ''' The positions and parked-receipt panels and the voucher found/entry panels use
    ''' Visibility.Hidden instead. InitBasic is called last, so it sees these defaults.
    ''' </summary>
    Public Sub New()
        NeuerSuchVorgang = True
        BezahltWurdeGeklickt = False
        StornoWurdeGeklickt = False
        TELNOREN_KundeAktiv = False
        m_KassenNr = 1
        m_KassenNr_Geändert_Abschluss = False
        m_KassenTitelAnzeige = "Kasse "
        ' Text size and cashier number come from the global settings when the object is created;
        ' later changes to the settings are not picked up here.
        m_TextGroesse = VorgabenVerwalten.globalVorgaben().TextGroesse
        m_SpalteNull = "720*"
        LetzteBelegNr = 0
        m_KassiererNr = VorgabenVerwalten.globalVorgaben().Kassierer
        LSWurdeEingefügt = False
        RGWurdeEingefügt = False
        NeuerGutscheinWurdeEingefügt = False
        AktiverGutscheinWurdeEingefügt = False
        AnzahlungWurdeEingefügt = False
        m_Tools_ZahlungsArtAendernVisibility = AnzeigeAusblenden
        m_Artikel_DetailsAnzeigenVisibility = AnzeigeAusblenden
        m_btnManuellerArtikel_Sichtbar = AnzeigeAusblenden
        m_Haupt_F_TastenVisibility = AnzeigeAusblenden
        m_Haupt_F_Tasten_99_Visibility = AnzeigeAusblenden
        _PreisEingabe_GrossVisibility = AnzeigeAusblenden
        _NachlassVisibility = AnzeigeAusblenden
        m_ManArtikelVisibility = AnzeigeAusblenden
        m_Zahlung_DigitalVisibility = AnzeigeAusblenden
        m_ZahlungVisibility = AnzeigeAusblenden
        m_MatchAendernVisibility = AnzeigeAusblenden
        ' The pick-up button starts enabled, whereas btnAbholfachInKasseDefaultSetzen disables it;
        ' the first reservation check decides its real state.
        m_AbholfachEnabled = True
        m_AbholfachLable = "Abholfach in Kasse"
        m_PositionenVisibility = Visibility.Hidden
        m_GeparkteVisibility = Visibility.Hidden
        m_Reservierungen_OhneAbholschein_GefundenVisibility = AnzeigeAusblenden
        m_Reservierungen_GefundenVisibility = AnzeigeAusblenden
        m_Anzahlung_GefundenVisibility = AnzeigeAusblenden
        m_Gutschein_GefundenVisibility = Visibility.Hidden
        m_AnzahlungVisibility = AnzeigeAusblenden
        Beleg_WurdeAusgeparkt = False
        m_SichtBar_Initialien = AnzeigeAusblenden
        m_lbl_MitArbeiter_btn1 = ""
        m_lbl_MitArbeiter_btn2 = ""
        m_lbl_MitArbeiter_btn3 = ""
        m_lbl_MitArbeiter_btn4 = ""
        m_lbl_MitArbeiter_btn5 = ""
        m_lbl_MitArbeiter_btn6 = ""
        m_lbl_MitArbeiter_btn7 = ""
        m_lbl_MitArbeiter_btn8 = ""
        m_lbl_MitArbeiter_btn9 = ""
        KasseMussNeuGestartetWerden = False
        BeimAbschluss = False
        MerkeDisplayText = ""
        MengeAusEingabe = 0.0
        IsGesamtRabatt = False
        VorgangePerKurzTasteGestartet = False
        m_GutscheinVisibility = Visibility.Hidden
        m_Lieferschein_Vorgänge_GefundenVisibility = AnzeigeAusblenden
        m_Lieferschein_GefundenVisibility = AnzeigeAusblenden
        m_Rechnung_Vorgänge_GefundenVisibility = AnzeigeAusblenden
        m_Rechnung_GefundenVisibility = AnzeigeAusblenden
        MerkeBreiteSpalteNull = "720*"
        m_KundenRabatt = 0.0
        InitBasic()
    End Sub


    Partial Public Class F_Tasten_Verarbeiten


        ''' <summary>
        ''' Back-reference to the main view model; every handler in this class reads and changes
        ''' state only through it.
        ''' </summary>
        Dim m_HauptForm As clsUiKasseMain

        ''' <summary>
        ''' Manual articles are allowed unless the global settings restrict entry to articles that
        ''' already exist.
        ''' </summary>
        Public ReadOnly Property ManuellerArtikelEnabled As Boolean
            Get
                Return Not (VorgabenVerwalten.globalVorgaben().NurAngelegteArtikel)
            End Get
        End Property


        ''' <summary>
        ''' Always returns "Matchcode".
        ''' </summary>
        Public ReadOnly Property BeschriftungF4 As String
            Get
                Dim Bestand As Boolean = False
                Return "Matchcode"
            End Get
        End Property


        ''' <summary>
        ''' Button path: ask first, initialise afterwards, do not open a new receipt immediately,
        ''' and do not treat this as a conversion.
        ''' </summary>
        Public Sub ExecStornoDurchButton()
            Me.ExecStornoVorgang(True, True, False, False)
        End Sub
        ''' <summary>
        ''' A receipt that was taken out of parking is cancelled without asking, and MitFrage is
        ''' ignored; the receipt number is then taken from that cancelled receipt, and the register
        ''' is reinitialised with a new receipt allowed. Any other receipt is cancelled with
        ''' SofortStorno, whose return value becomes the new BelegNr. StornoWurdeGeklickt blocks a
        ''' second cancellation of the same receipt.
        ''' </summary>
        Public Sub ExecStornoVorgang(Optional ByVal MitFrage As Boolean = True, Optional ByVal MitInitialisierung As Boolean = True, Optional ByVal SofortNeuerBelegZugelassen As Boolean = True, Optional ByVal BelegWirdGewandelt As Boolean = False)
            Dim MitStorno As Boolean = True
            If m_HauptForm.Beleg_WurdeAusgeparkt Then
                Dim AktuellenGeParktenBelegStorno As New clsDaten_Belege(m_HauptForm.KassenNr, m_HauptForm.BelegNr)
                AktuellenGeParktenBelegStorno.Storno("Geparkter Beleg", False, False, False, BelegWirdGewandelt, False, True)
                m_HauptForm.BelegNr = AktuellenGeParktenBelegStorno.GetAktuelleBelegNummer()
                m_HauptForm.KassenInitialisieren(True)
            Else
                If MitFrage Then
                    ' Only the Yes result cancels; any other button leaves the receipt and all
                    ' flags unchanged.
                    MitStorno = (EvrovanWpfMsgBox.Show("Kasse", "SofortStorno", "Storno jetzt durchführen",
                                               "Storno", "Storno durchführen", "Abbrechen", Nothing, Nothing, Nothing, Nothing, Nothing,
                                               EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.AlleArbeitsplätze) = MsgBoxResult.Yes)
                End If

                If MitStorno Then
                    ' The first cancellation sets both flags, so a later payment or cancellation
                    ' click on this receipt ends up in the Else branch.
                    If Not (m_HauptForm.StornoWurdeGeklickt) Then
                        m_HauptForm.StornoWurdeGeklickt = True
                        m_HauptForm.BezahltWurdeGeklickt = True ' Wenn Storno geklickt wurde, kann es nicht noch einmal bezahlt werden 
                        ' Register and receipt number are copied onto objBelegeDaten right before
                        ' SofortStorno, which takes neither as an argument.
                        m_HauptForm.objBelegeDaten.KassenNr = m_HauptForm.KassenNr
                        m_HauptForm.objBelegeDaten.BelegNr = m_HauptForm.BelegNr
                        m_HauptForm.BelegNr = m_HauptForm.objBelegeDaten.SofortStorno(BelegWirdGewandelt)
                        If MitInitialisierung Then
                            m_HauptForm.KassenInitialisieren(SofortNeuerBelegZugelassen)
                        End If
                    Else
                        ' On a second click the register is reinitialised without a new receipt,
                        ' so the user has to start the next transaction explicitly.
                        EvrovanWpfMsgBox.Show("Kasse", "Kassieren_Storno", "Sie haben bereits auf BEZAHLT / Storno geklickt - bitte Support informieren", "Doppelstorno abgefangen", "OK")
                        m_HauptForm.KassenInitialisieren(False)
                    End If
                End If
            End If

        End Sub


        ''' <summary>
        ''' The Enter flag is ignored; this overload only lets both call forms share one handler.
        ''' </summary>
        Public Sub EXECMatchCodeÄndern(ByVal EnterGedrückt As Boolean)
            EXECMatchCodeÄndern()
        End Sub

        ''' <summary>
        ''' Acts only when a position is selected and a new match code was entered; with empty input
        ''' the edit panel stays open. On success the panel is closed, the function buttons and the
        ''' search field are restored, and the search term is cleared.
        ''' </summary>
        Public Sub EXECMatchCodeÄndern()
            If m_HauptForm.PositionenVorhanden AndAlso (m_HauptForm.objPositionen.PositionSelektiert) _
                AndAlso Not (IsStringLeer(m_HauptForm.MatchCodeAenderung)) Then
                m_HauptForm.objPositionen.SelektierteZeile.EingabeMatchCode = m_HauptForm.MatchCodeAenderung
                m_HauptForm.MatchAendernVisibility = m_HauptForm.AnzeigeAusblenden
                m_HauptForm.FunktionsButtonsEnabled = True
                m_HauptForm.SuchenVisibility = Visibility.Visible
                m_HauptForm.DoSuchbegriffFocusSetzen(False)
                m_HauptForm.SuchBegriff = ""
            End If
        End Sub

        ''' <summary>
        ''' Remembers the row index before the delete. If no position is selected afterwards, the
        ''' same index is kept when rows still exist at it, otherwise the previous index is used.
        ''' For example, deleting index 2 of 3 rows leaves 2 rows, which is not more than 2, so
        ''' index 1 is used; deleting index 0 of 3 keeps index 0, which is now the next row.
        ''' </summary>
        Public Sub EXECAktPositionLoeschen()
            If m_HauptForm.PositionenVorhanden AndAlso (m_HauptForm.objPositionen.PositionSelektiert) Then
                Dim tmpZeile As Integer = m_HauptForm.AktuelleZeile
                m_HauptForm.objPositionen.Rows.PositionLöschen(m_HauptForm.objPositionen.SelektierteZeile, False)
                If Not (m_HauptForm.objPositionen.PositionSelektiert) Then
                    If Me.m_HauptForm.objPositionen.Rows IsNot Nothing AndAlso Me.m_HauptForm.objPositionen.Rows.Rows.Count > tmpZeile Then
                        m_HauptForm.AktuelleZeile = tmpZeile
                    Else
                        m_HauptForm.AktuelleZeile = tmpZeile - 1
                    End If
                End If
                ' The receipt total is refreshed after the delete so the displayed sum matches the
                ' remaining positions.
                m_HauptForm.objPositionen.AnzeigeBelegSummeAktualisieren()
                m_HauptForm.DoSuchbegriffFocusSetzen(False)
            End If
        End Sub
        Dim cmdAktPositionLoeschen As UiDelegateCommand
        Public ReadOnly Property doAktPositionLoeschen As ICommand
            Get
                If cmdAktPositionLoeschen Is Nothing Then
                    cmdAktPositionLoeschen = New UiDelegateCommand(Sub() Me.EXECAktPositionLoeschen())
                End If
                Return cmdAktPositionLoeschen
            End Get
        End Property

        Dim cmdEinparken As UiDelegateCommand
        Public ReadOnly Property doEinparken As ICommand
            Get
                If cmdEinparken Is Nothing Then
                    cmdEinparken = New UiDelegateCommand(Sub() Me.EXECEinparken())
                End If
                Return cmdEinparken
            End Get
        End Property


        ''' <summary>
        ''' Parking is fully handled by BelegEinParken on the main object.
        ''' </summary>
        Public Sub EXECEinparken()
            m_HauptForm.BelegEinParken()
        End Sub

        ''' <summary>
        ''' With no last receipt number nothing is printed; focus simply moves to the search field
        ''' in the Erfassen mode or to the new-transaction button in the Neutral mode. Otherwise the
        ''' last receipt of this register is printed, and afterwards focus goes to the search field
        ''' in the Erfassen mode, or in any other mode to the new-transaction button when it is
        ''' visible.
        ''' </summary>
        Public Sub EXECLetzterBon()
            If UtilInt.NumLeer(m_HauptForm.LetzteBelegNr) Then
                If m_HauptForm.KassenModus = eModus.Erfassen Then
                    m_HauptForm.DoSuchbegriffFocusSetzen(False)
                ElseIf m_HauptForm.KassenModus = eModus.Neutral Then
                    m_HauptForm.DobtnNeuerVorgangFocusSetzen()
                End If
            Else
                Dim StartBonDrucken As Bon = New Bon(m_HauptForm.KassenNr, m_HauptForm.LetzteBelegNr)
                StartBonDrucken.Drucken(Bon.DruckArt.Drucken, Nothing, "")
                StartBonDrucken = Nothing
                If m_HauptForm.KassenModus = eModus.Erfassen Then
                    m_HauptForm.DoSuchbegriffFocusSetzen(False)
                Else
                    If m_HauptForm.btnNeuerVorgangVisibility = Visibility.Visible Then
                        m_HauptForm.DobtnNeuerVorgangFocusSetzen()
                    End If
                End If
            End If
        End Sub
        Dim cmdLetzterBon As UiDelegateCommand

        Dim cmdAusparken As UiDelegateCommand

        Dim cmdKassieren As UiDelegateCommand

        Dim cmdStornoVorgang As UiDelegateCommand
        Public ReadOnly Property doStornoVorgang As ICommand
            Get
                If cmdStornoVorgang Is Nothing Then
                    cmdStornoVorgang = New UiDelegateCommand(Sub() Me.ExecStornoDurchButton())
                End If
                Return cmdStornoVorgang
            End Get
        End Property

        Dim cmdRabatt As UiDelegateCommand

        Dim cmdGesamtRabatt As UiDelegateCommand

        Dim cmdNeuerPreis As UiDelegateCommand

        Dim cmdMatchCodeAendern As UiDelegateCommand

        Dim cmdMatchCodeAendern_OK As UiDelegateCommand

        Dim cmdManArtikel_OK As UiDelegateCommand

        Dim cmdManArtikelEingabe_Anzeigen As UiDelegateCommand


    End Class
End Class
#End Region
