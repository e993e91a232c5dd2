Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.Windows.Input
Imports System.Diagnostics
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte

Public Class clsUiEinzahlungen
    Implements INotifyPropertyChanged

#Region "Commands"

    ''' <summary>
    ''' Set once a booking starts and cleared only by Init, which only the constructor calls, so
    ''' each instance books at most one deposit.
    ''' </summary>
    Private _ZahlungAktiv As Boolean = False      ' einmal reicht

    Private cmdGegeben_Nullen As UiDelegateCommand

    ' Implement the ICommand property for MVVM
    Public ReadOnly Property doGegebenNullen As ICommand
        Get
            ' Built on first access; later reads return the same command instance.
            If cmdGegeben_Nullen Is Nothing Then
                cmdGegeben_Nullen = New UiDelegateCommand(AddressOf GegebenNullen)
            End If
            Return cmdGegeben_Nullen
        End Get
    End Property

#End Region

#Region "Field Definitions"

    ''' <summary>
    ''' Used as a zero-based position in colZahlungsArt, which is a one-based VB Collection. For
    ''' example, value 0 reads item 1 at booking time.
    ''' </summary>
    Public Property ZahlungsArt() As Integer
        Get
            Return m_ZahlungsArt
        End Get
        Set(ByVal value As Integer)
            m_ZahlungsArt = value
            PropertyChanged("ZahlungsArt")
        End Set
    End Property
    Private m_ZahlungsArt As Integer

    ''' <summary>
    ''' Holds the display texts of the payment types; the booking maps the chosen text back to a
    ''' payment type with GetZahlungsArtFromAnzeige.
    ''' </summary>
    Public Property colZahlungsArt() As Microsoft.VisualBasic.Collection
        Get
            Return m_colZahlungsArt
        End Get
        Set(ByVal value As Microsoft.VisualBasic.Collection)
            m_colZahlungsArt = value
            PropertyChanged("colZahlungsArt")
        End Set
    End Property
    Private m_colZahlungsArt As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Appended to "Einzahlung: " as the article text; a Nothing value goes through UtilString.NZ.
    ''' </summary>
    Public Property Grund() As String
        Get
            Return m_Grund
        End Get
        Set(ByVal value As String)
            m_Grund = value
            PropertyChanged("Grund")
        End Set
    End Property
    Private m_Grund As String

    Private intMwstAuswahl As eMwsSatz = eMwsSatz.Unbekannt
    Public Property FeldMwstAuswahl() As eMwsSatz
        Get
            Return intMwstAuswahl
        End Get
        Set(ByVal Wert As eMwsSatz)
            intMwstAuswahl = Wert
            PropertyChanged("FeldMwstAuswahl")
            Debug.Print("Mwst: " & Wert.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Set to False and then True on Enter/Tab, so the bound view sees a change even when the value
    ''' was already True.
    ''' </summary>
    Public Property BtnOKFocus() As Boolean
        Get
            Return m_BtnOKFocus
        End Get
        Set(ByVal value As Boolean)
            m_BtnOKFocus = value
            PropertyChanged("BtnOKFocus")
        End Set
    End Property
    Private m_BtnOKFocus As Boolean

    Dim dblFeldKundeBetrag As Double
    Public Property KundeBetrag() As Double
        Get
            Return dblFeldKundeBetrag
        End Get
        Set(ByVal value As Double)
            dblFeldKundeBetrag = value
            PropertyChanged("KundeBetrag")
        End Set
    End Property

    Public Property ErsteEingabe() As Boolean
        Get
            Return m_ErsteEingabe
        End Get
        Set(ByVal value As Boolean)
            m_ErsteEingabe = value
            PropertyChanged("ErsteEingabe")
        End Set
    End Property
    Private m_ErsteEingabe As Boolean

    ''' <summary>
    ''' Starts at 0; ExeccmdZahlungOK checks it with UtilInt.NumLeer before it allows a booking.
    ''' </summary>
    Private m_Kassierer As Integer = 0
    Public Property Kassierer() As Integer
        Get
            Return m_Kassierer
        End Get
        Set(ByVal value As Integer)
            m_Kassierer = value
            PropertyChanged("Kassierer")
        End Set
    End Property

    Private m_KassiererName As String
    Public Property KassiererName() As String
        Get
            Return m_KassiererName
        End Get
        Set(ByVal value As String)
            m_KassiererName = value
            PropertyChanged("KassiererName")
        End Set
    End Property

    Public Property PersonalFocusSetzen() As Boolean
        Get
            Return _PersonalFocusSetzen
        End Get
        Set(ByVal value As Boolean)
            ' auf true und auf false setzen, damit es als PropertyChanged erkannt wird
            _PersonalFocusSetzen = False
            _PersonalFocusSetzen = value
            ' Raised on every assignment, even an unchanged one, so the view can move focus again
            ' on repeated requests.
            PropertyChanged("PersonalFocusSetzen")
        End Set
    End Property
    Private _PersonalFocusSetzen As Boolean

#End Region

#Region "Methods"

    ''' <summary>
    ''' Hauptform must be set, because the booking reads KassenNr from it and every finished or
    ''' cancelled deposit reinitialises it.
    ''' </summary>
    Public Sub New(Hauptform As clsUiKasseMain)
        m_Hauptform = Hauptform
        Me.Init()   ' dient nur der Übersichtlichkeit
    End Sub

    Private Sub Init()
        ' Loads the cash and electronic payment types from the global defaults and preselects Bar.
        colZahlungsArt = VorgabenVerwalten.globalVorgaben.GetZahlungsArtCollection_BarundElektro
        ZahlungsArt = eZahlungsArten.Bar
        Me._ZahlungAktiv = False

    End Sub

    ''' <summary>
    ''' Resets the amount to zero; an OK after this books nothing and only reinitialises the
    ''' register.
    ''' </summary>
    Public Sub GegebenNullen()
        KundeBetrag = 0
        ErsteEingabe = True
    End Sub

#Region "MVVM PropertyChanged Event"

    ''' <summary>
    ''' The event is private and implements the interface; the Friend sub below raises it with the
    ''' property name as a string, so names must match the bound property names.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region

    Private m_Hauptform As clsUiKasseMain
#End Region

#Region "Behaviors"

    Private cmdZahlungOK As UiDelegateCommand
    Private cmdZahlungZurück As UiDelegateCommand

    Public ReadOnly Property doZahlungOK As ICommand
        Get
            If cmdZahlungOK Is Nothing Then
                cmdZahlungOK = New UiDelegateCommand(AddressOf ExeccmdZahlungOK)
            End If
            Return cmdZahlungOK
        End Get
    End Property

    Public ReadOnly Property doZahlungZurück As ICommand
        Get
            If cmdZahlungZurück Is Nothing Then
                cmdZahlungZurück = New UiDelegateCommand(AddressOf ExeccmdZahlungZurück)
            End If
            Return cmdZahlungZurück
        End Get
    End Property

    Public Sub ExeccmdZahlungZurück()
        ZahlungAbbrechen()
    End Sub

    Public Sub ExeccmdZahlungOK()
        ' If no cashier is chosen, no booking and no reinitialisation happen; the dialog stays
        ' open and the cashier field is asked to take focus.
        If UtilInt.NumLeer(Kassierer) Then
            EvrovanWpfMsgBox.Show("Kasse", "Einzahlung", "Bitte wählen Sie den Kassierer", "Kassierer fehlt", "OK")
            PersonalFocusSetzen = True
        Else
            toDoKassierenFertig(False)
        End If
    End Sub

    ' Standardabfragen aller Eingabefelder
    Public Sub KundeBetrag_KeyDown(frm As Einzahlung, sender As Object, e As KeyEventArgs)
        ' Escape cancels and closes. Enter or Tab asks for confirmation, and only Yes books and
        ' closes; No leaves the dialog open.
        If e.Key = Key.Escape Then
            ZahlungAbbrechen()
            frm.Close()
        ElseIf e.Key = Key.Enter Or e.Key = Key.Tab Then
            BtnOKFocus = False
            BtnOKFocus = True
            Select Case EvrovanMsgBox.Show("Einzahlung", EvrovanMsgBoxStyle.ButtonYesNo, "Buchen", "Abbrechen", "Einzahlung in Kasse")
                Case EvrovanMsgBoxResult.EvrovanYes
                    toDoKassierenFertig(False)
                    frm.Close()
            End Select
        End If
    End Sub
#End Region

#Region "Helper Methods"

    Private Sub toDoKassierenFertig(Optional ByVal Abbruch As Boolean = False)
        Dim BelegNr As Integer

        ' A cancel or a zero amount skips the whole booking block and goes straight to the
        ' reinitialisation at the end.
        If Not (Abbruch Or UtilDouble.NZ(dblFeldKundeBetrag, 0) = 0) Then
            ' Rechnung schreiben
            If Me._ZahlungAktiv Then Exit Sub   ' Doppelklick egal
            Me._ZahlungAktiv = True

            Dim DatenBelege As New Quatero.Kasse.Daten.clsDaten_Belege
            DatenBelege.KassenNr = m_Hauptform.KassenNr
            DatenBelege.Kassierer = Kassierer
            ' Neu returns the new receipt number; 0 means no receipt, so the register is
            ' reinitialised with False and _ZahlungAktiv stays True.
            BelegNr = DatenBelege.Neu(Now, Daten.clsDaten_Vorgänge.eVorgangsArt.Einzahlung, 0)
            If BelegNr = 0 Then
                m_Hauptform.KassenInitialisieren(False)    ' einfach reinitialisieren
                Exit Sub
            End If

            Dim Kass As New Daten.cls_Daten_Kasse_StartTasten
            ' Takes the initials from the cashier lookup and falls back to the cashier name when
            ' the lookup is empty.
            DatenBelege.Rows(0).Initialien = UtilString.NZ(Kass.GetInitialien_ByPersonalNr(Kassierer), "")
            If IsStringLeer(DatenBelege.Rows(0).Initialien) Then DatenBelege.Rows(0).Initialien = KassiererName

            Dim Artikel As New Daten.ArtikelSatz_Evrovan
            Artikel.Text1 = "Einzahlung: " & UtilString.NZ(Grund)
            Artikel.Menge = 1
            Artikel.MwstKz = Daten.Vorgabewerte.eMwsSatz.Unbekannt
            Artikel.ListenVk = UtilDouble.NZ(dblFeldKundeBetrag, 0)

            ' The transaction and the payment are both keyed by register number and the new
            ' receipt number.
            Dim VgDaten As New Daten.clsDaten_Vorgänge(m_Hauptform.KassenNr, BelegNr)
            VgDaten.NeuerVorgang_Einzahlung(Artikel)

            Dim ZahlDaten As New Daten.clsDaten_Zahlungen(m_Hauptform.KassenNr, BelegNr)
            ZahlDaten.NeueZahlung(Date.MinValue, False)
            ' The +1 converts the zero-based ZahlungsArt into the one-based Collection index.
            Dim sZA As String = colZahlungsArt(ZahlungsArt + 1) ' in der Dialogbox wird nur sichtbare Anzeigetext zurück gegeben
            ZahlDaten.Rows(0).ZahlungsArt = VorgabenVerwalten.globalVorgaben.GetZahlungsArtFromAnzeige(sZA)
            ' The full amount counts as handed over and paid, with no change returned.
            ZahlDaten.Rows(0).ZahlungsBetrag = dblFeldKundeBetrag
            ZahlDaten.Rows(0).RückgabeBetrag = 0
            ZahlDaten.Rows(0).ÜbergabeBetrag = dblFeldKundeBetrag
            ZahlDaten.Rows(0).Speichern(DatenBelege, False)

            ' The GOBD data is written only after the payment row is saved; the bon is printed and
            ' the receipt number is handed to the main form after that.
            DatenBelege.GOBD_Daten_Schreiben(0, False)

            Drucken(BelegNr)

            m_Hauptform.LetzteBelegNr = BelegNr
        End If
        ' Reached after a cancel, a zero amount or a completed booking, but not after the
        ' double-click exit or a failed receipt.
        m_Hauptform.KassenInitialisieren(True)    ' einfach reinitialisieren
    End Sub

    Private Sub Drucken(BelegNr As Integer)
        ' Builds the bon from the register and receipt number and prints it directly.
        Dim Bon As New Quatero.Kasse.Daten.Bon(m_Hauptform.KassenNr, BelegNr)
        Bon.Drucken(Daten.Bon.DruckArt.Drucken, Nothing, "")
    End Sub
#End Region

    Private Sub ZahlungAbbrechen()
        toDoKassierenFertig(True)
    End Sub

End Class
