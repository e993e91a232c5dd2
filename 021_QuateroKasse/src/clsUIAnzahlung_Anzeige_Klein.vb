' Backs a compact WPF view that lists a customer's existing down payments.
' GefundeneAnzahlungenAnzeigen loads them into Rows, taking the customer from the main form's
' receipt when none is set. It closes the view with a message if nothing is found. Selecting a row
' through AktuelleZeile_Anzahlung_SchnellSuche copies its reservation number and amount into the
' OK button caption. OK, double-click, cancel and Escape all finish through AnzahlungSuchenEnde,
' which returns the main form to entry mode. Text sizes are derived from the main form and a row
' height kept in the global settings.
Imports System.Windows
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Belletra.POS
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms

Public Class clsUIAnzahlung_Anzeige_Klein
    Implements System.ComponentModel.INotifyPropertyChanged


    Public Property KassenNr As Integer
    Public Property Kunden_Nummer As Integer
    Public Property Kunden_Gruppe As Int16

    Private m_ReservierungsNummer As String
    Private m_HautpForm As clsUiKasseMain
    ''' <summary>
    ''' The setter raises no PropertyChanged, so a bound view only shows a new value when it reads
    ''' the property again.
    ''' </summary>
    Public Property ReservierungsNummer() As String
        Get
            Return m_ReservierungsNummer
        End Get
        Set(ByVal value As String)
            m_ReservierungsNummer = value
        End Set
    End Property

    Private m_Rows As clsDaten_Anzahlungen
    ''' <summary>
    ''' Holds the search result; it is created once in GefundeneAnzahlungenAnzeigen and reused on
    ''' later searches, and setting it notifies "Rows".
    ''' </summary>
    Public Property Rows As clsDaten_Anzahlungen
        Get
            Return m_Rows
        End Get
        Set(value As clsDaten_Anzahlungen)
            m_Rows = value
            PropertyChanged("Rows")
        End Set
    End Property
    ''' <summary>
    ''' Stored as Object but exposed as Integer; the initial Nothing converts to 0, so before any
    ''' selection row 0 counts as selected.
    ''' </summary>
    Private m_AktuelleZeile_Anzahlung_SchnellSuche As Object
    Private m_btnOK_Text As String = "OK"
    ''' <summary>
    ''' Any value other than "OK" is wrapped, e.g. "25€" becomes "Anzahlung: 25€ übernehmen";
    ''' exactly "OK" restores the plain caption.
    ''' </summary>
    Public Property btnOK_Text() As String
        Get
            Return m_btnOK_Text
        End Get
        Set(ByVal value As String)
            If Not value = "OK" Then
                m_btnOK_Text = "Anzahlung: " & value & " übernehmen"
            Else
                m_btnOK_Text = value
            End If
            PropertyChanged("btnOK_Text")
        End Set
    End Property

    Private cmddoBtnAbbrechen As UiDelegateCommand
    Public ReadOnly Property doBtnAbbrechen As System.Windows.Input.ICommand
        Get
            If cmddoBtnAbbrechen Is Nothing Then
                cmddoBtnAbbrechen = New UiDelegateCommand(
                     Sub(x) AnzahlungSuchenEnde())
            End If
            Return cmddoBtnAbbrechen
        End Get
    End Property

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    ''' <summary>
    ''' Last reservation number sent to the customer display, used by DisplayAnzeigen to suppress
    ''' repeats.
    ''' </summary>
    Private MerkeDisplayText As String = ""
    Private cmddoBtnOK As UiDelegateCommand
    Public ReadOnly Property doBtnOK As System.Windows.Input.ICommand
        Get
            If cmddoBtnOK Is Nothing Then
                cmddoBtnOK = New UiDelegateCommand(
                     Sub(x) AnzahlungInKassenVorgangBuchen())
            End If
            Return cmddoBtnOK
        End Get
    End Property
    ''' <summary>
    ''' The row height shifts the main form's smaller position font by one point per 5 pixels above
    ''' 30. Example: base 14 with height 40 gives 14 + 10/5 = 16, and height 25 gives 13.
    ''' </summary>
    Public ReadOnly Property TextGroesse As Integer
        Get
            Return CInt(m_HautpForm.TextGroesse_Positionen_MinusZwei + (UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5)
        End Get
    End Property
    ''' <summary>
    ''' The height lives in the global settings, so changes persist there; the setter also notifies
    ''' TextGroesse because that value is derived from it.
    ''' </summary>
    Public Property ZeilenHöhe() As Integer
        Get
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Anzahlung
        End Get
        Set(ByVal value As Integer)
            VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Anzahlung = value
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
        End Set
    End Property
    Public Sub SucheAbbrechen()
        AnzahlungSuchenEnde()
    End Sub
    Public ReadOnly Property TextGroesse_Positionen_MinusZwei As Double
        Get
            Return m_HautpForm.TextGroesse_Positionen_MinusZwei
        End Get
    End Property
    Public ReadOnly Property TextGroesse_Suchen As Double
        Get
            Return m_HautpForm.TextGroesse_Suchen
        End Get
    End Property
    Public ReadOnly Property TextGroesse_Positionen As Double
        Get
            Return m_HautpForm.TextGroesse_Positionen
        End Get
    End Property
    Public Property AktuelleZeile_Anzahlung_SchnellSuche() As Integer
        Get
            Return m_AktuelleZeile_Anzahlung_SchnellSuche
        End Get
        Set(ByVal wert As Integer)
            ' The selection is stored and announced before AnzahlungNummerLesen reads the row, so
            ' the caption follows every change.
            m_AktuelleZeile_Anzahlung_SchnellSuche = wert
            PropertyChanged("AktuelleZeile_Anzahlung_SchnellSuche")
            AnzahlungNummerLesen()
        End Set
    End Property
    ''' <summary>
    ''' Acts only with a non-negative index, loaded rows and at least one row. Example: an amount of
    ''' 25 becomes "25€" through btnOK_Text, with the decimal separator taken from the current
    ''' culture.
    ''' </summary>
    Private Sub AnzahlungNummerLesen()
        If AktuelleZeile_Anzahlung_SchnellSuche >= 0 AndAlso Not Rows Is Nothing AndAlso Rows.Rows.Count > 0 Then
            ReservierungsNummer = CType(Rows.Rows(AktuelleZeile_Anzahlung_SchnellSuche), clsDaten_Anzahlungen_Row_Definition).ReservierungsNummer
            btnOK_Text = UtilDouble.SetNachkomma(CType(Rows.Rows(AktuelleZeile_Anzahlung_SchnellSuche), clsDaten_Anzahlungen_Row_Definition).Betrag, 2).ToString & "€"
        End If
    End Sub
    ''' <summary>
    ''' Same display layout as for a new down payment, but a repeated reservation number returns
    ''' False here without writing.
    ''' </summary>
    Private Function DisplayAnzeigen(ReservierungsNummer As String, Betrag As Double) As Boolean
        Try
            If Not VorgabenVerwalten.globalVorgaben.DisplayTyp > 0 Then
                Return True
            End If
            If MerkeDisplayText = ReservierungsNummer Then
                Return False
            Else
                MerkeDisplayText = ReservierungsNummer
            End If
            DiverseFunktionen.Display_Löschen()
            DiverseFunktionen.Display_Schreiben(UtilString.Left("Anzahlung: " & ReservierungsNummer, 20), False)
            DiverseFunktionen.Display_Schreiben(vbNewLine, False)
            Dim BetragText = Format(Betrag, "standard")
            BetragText = Space(8 - Len(BetragText)) & BetragText
            DiverseFunktionen.Display_Schreiben("Betrag: " & BetragText & " " & Belletra.Basis.Variables.GlobalVar.HausWährung, False)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub AnzahlungInKassenVorgangBuchen()
        AnzahlungSuchenEnde()
    End Sub
    Private Sub AnzahlungSuchenEnde()
        m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub
    ''' <summary>
    ''' A double-click only counts when a row is selected in a non-empty result.
    ''' </summary>
    Public Sub AnzahlungSucheMouseDoubleClick(sender As Object, e As Input.MouseButtonEventArgs)
        If AktuelleZeile_Anzahlung_SchnellSuche >= 0 AndAlso Not Rows Is Nothing AndAlso Rows.Rows.Count <> 0 Then
            AnzahlungInKassenVorgangBuchen()
        End If
    End Sub
    Public Sub AnzahlungSucheKeyDown(sender As Object, e As Input.KeyEventArgs)
        If e.Key = Input.Key.Escape Then
            e.Handled = True
            AnzahlungSuchenEnde()
        End If
    End Sub
    ''' <summary>
    ''' With customer 0 the main form's address search runs first, and number and group are then
    ''' read from its receipt. Those values filter Get_Anzahlung_Kunde; when it returns False the
    ''' user is told and the view closes.
    ''' </summary>
    Public Sub GefundeneAnzahlungenAnzeigen()
        If UtilInt.NumLeer(Me.Kunden_Nummer) Then
            m_HautpForm.AdressDatenSuchen(False, False)
            Me.Kunden_Nummer = CType(m_HautpForm.objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer
            Me.Kunden_Gruppe = CType(m_HautpForm.objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrGruppe

        End If
        If Rows Is Nothing Then
            Rows = New clsDaten_Anzahlungen
        End If
        Rows.AdrNummer = Me.Kunden_Nummer
        Rows.AdrGruppe = Me.Kunden_Gruppe
        If Not Rows.Get_Anzahlung_Kunde() Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Es wurden für den Kunden keine Anzahlungen gefunden", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
            AnzahlungSuchenEnde()
        End If
    End Sub
    ''' <summary>
    ''' Hides the main form's found-payments area when the view model is constructed.
    ''' </summary>
    Private Sub Init()
        m_HautpForm.Anzahlung_GefundenVisibility = System.Windows.Visibility.Hidden
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        MyBase.New
        m_HautpForm = hauptForm
        Init()
    End Sub

End Class
