' Backs the WPF view for recording a new down payment at the till. The view binds to amount,
' description, VAT rate, reservation number and customer, and each setter raises PropertyChanged
' so the view refreshes. The OK command runs ExecCmdAnzahlung_OK. It checks the amount, takes the
' customer from the main form's current receipt and may apply that customer's discount. It then
' saves a new clsDaten_Anzahlungen row, turns it into a till position, writes the customer display
' and hands control back to the main form. Cancel, Escape and a refused zero amount all leave
' through Anzahlung_Ende without saving.
Imports System.Windows
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Belletra.POS
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms

Public Class clsUIAnzahlung_Anlegen
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' The main form is set once in the constructor and is required: Init, position creation and
    ''' every exit path call into it.
    ''' </summary>
    Private m_HautpForm As clsUiKasseMain

    Private m_Betrag As Double
    Public Property Betrag() As Double
        Get
            Return m_Betrag
        End Get
        Set(ByVal value As Double)
            m_Betrag = value
            PropertyChanged("Betrag")
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until tbx_Anzahlung_Betrag_TextChanged captures the sender, so the zero-amount
    ''' dialog can only return focus after the amount box has raised that event once.
    ''' </summary>
    Public Property AnzahlungBetragFeldInForm As System.Windows.Controls.TextBox
    Private m_BetragFocusSetzen As Boolean
    Public Property BetragFocusSetzen() As Boolean
        Get
            Return m_BetragFocusSetzen
        End Get
        Set(ByVal value As Boolean)
            m_BetragFocusSetzen = value
            PropertyChanged("BetragFocusSetzen")
        End Set
    End Property

    Private m_Bezeichnung As String
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    Private m_Mwst As Vorgabewerte.eMwsSatz
    Public Property Mwst() As Vorgabewerte.eMwsSatz
        Get
            Return m_Mwst
        End Get
        Set(ByVal value As Vorgabewerte.eMwsSatz)
            m_Mwst = value
            PropertyChanged("Mwst")
        End Set
    End Property
    Private m_Kunden_Gruppe As Short
    Public Property Kunden_Gruppe As Short
        Get
            Return m_Kunden_Gruppe
        End Get
        Set(value As Short)
            m_Kunden_Gruppe = value
            PropertyChanged("Kunden_Gruppe")
        End Set
    End Property
    Private m_Kunden_Nummer As Integer
    Public Property Kunden_Nummer As Integer
        Get
            Return m_Kunden_Nummer
        End Get
        Set(value As Integer)
            m_Kunden_Nummer = value
            PropertyChanged("Kunden_Nummer")
        End Set
    End Property
    ''' <summary>
    ''' Resetting to False before True guarantees a change notification even when the flag is
    ''' already True, so a binding that reacts to the value sees a fresh True on every call.
    ''' </summary>
    Public Sub BetragsFeldFocusSetzen()
        BetragFocusSetzen = False
        BetragFocusSetzen = True
    End Sub

    Private m_ReservierungsNummer As String
    Public Property ReservierungsNummer() As String
        Get
            Return m_ReservierungsNummer
        End Get
        Set(ByVal value As String)
            m_ReservierungsNummer = value
            PropertyChanged("ReservierungsNummer")
        End Set
    End Property
    ''' <summary>
    ''' Holds the reservation number last sent to the customer display; DisplayAnzeigen skips
    ''' rewriting when it is unchanged. It starts empty.
    ''' </summary>
    Private MerkeDisplayText As String = ""
    ''' <summary>
    ''' Builds a quantity-1 article record from the first row of the saved down payment, hands it to
    ''' the main form's positions and selects row 0. With an empty Bemerkung the matchcode becomes
    ''' the configured receipt text, ": " and the reservation number, e.g. "&lt;text&gt;: R17".
    ''' Otherwise the Bemerkung is used as is. The price is the amount, with null mapped to 0.
    ''' </summary>
    Private Sub KassenVorgangErzeugen(objAnzahlung As clsDaten_Anzahlungen)
        Dim objArtikelSatz As New ArtikelSatz_DORDEREL
        If UtilString.IsStringLeer((CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Bemerkung)) Then
            objArtikelSatz.Matchcode = VorgabenVerwalten.globalVorgaben.AnzahlungBonText & ": "
            objArtikelSatz.Matchcode &= CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Reservierungsnummer
        Else
            objArtikelSatz.Matchcode = CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Bemerkung
        End If

        objArtikelSatz.ArtikelNummer = CStr(CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Reservierungsnummer)
        objArtikelSatz.Menge = 1
        objArtikelSatz.MwstKz = CStr(CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.MWST)
        objArtikelSatz.Vk1 = UtilDouble.NZ(CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Betrag, 0)
        m_HautpForm.objPositionen.NeuerVorgang_Anzahlung(objArtikelSatz)
        m_HautpForm.PositionenSetzen()
        m_HautpForm.AktuelleZeile = 0
    End Sub
    Public Sub AnzahlungAnlageAbbrechen()
        Anzahlung_Ende()
    End Sub
    Public Sub ExecCmdAnzahlung_OK()
        Dim objAnzahlung As New clsDaten_Anzahlungen
        ' On a zero amount, Yes leaves the view open and refocuses the amount box if one was
        ' captured; the other button ends the entry without saving anything.
        If UtilDouble.NumLeer(Me.Betrag) Then
            If EvrovanMsgBox.Show("Es kann keine Anzahlung mit Betrag 0 angelegt werden", EvrovanMsgBoxStyle.ButtonYesNoCustum + EvrovanMsgBoxStyle.DefaultButtonYes, "Betrag korrigieren", "Abbrechen", "Anzahlungsbetrag 0") = EvrovanMsgBoxResult.EvrovanYes Then
                If Not AnzahlungBetragFeldInForm Is Nothing Then
                    VisualTools.Focus(AnzahlungBetragFeldInForm)
                End If
                Exit Sub
            Else
                Anzahlung_Ende()
                Exit Sub
            End If

        End If
        Dim Kunden_Rabatt As Double
        ' Customer number and group come from the first row of the main form's receipt; NZ maps
        ' null to 0, so a receipt without an address gives customer 0 and the discount lookup
        ' below is skipped.
        Me.Kunden_Nummer = UtilInt.NZ(CType(m_HautpForm.objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer)
        Me.Kunden_Gruppe = CType(UtilInt.NZ(CType(m_HautpForm.objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrGruppe), Short)
        objAnzahlung.KassenNr = m_HautpForm.KassenNr
        objAnzahlung.Reservierungsnummer = Me.ReservierungsNummer
        objAnzahlung.BelegNr = m_HautpForm.BelegNr
        ' The cash register, reservation and receipt numbers are set on the object before
        ' NeueAnzahlung; all later writes go to Rows(0) after it.
        objAnzahlung.NeueAnzahlung()
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Bemerkung = Me.Bezeichnung
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Betrag = Me.Betrag
        If Not Me.Kunden_Nummer = 0 Then

            ' The discount is read as a fraction from the address matching number and group; a
            ' missing value becomes 0, and only a positive one triggers the question.
            Kunden_Rabatt = UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("Rabatt", "Adressen", "Nummer=" & Me.Kunden_Nummer & " AND Gruppe=" & Me.Kunden_Gruppe), 0)
            If Kunden_Rabatt > 0 Then
                If EvrovanWpfMsgBox.Show("Kasse", "Kundenrabatt", "Dieser Kunde hat einen Rabatt von " & (Kunden_Rabatt * 100).ToString & "%  eingetragen", "Kundenrabatt gewähren", "Rabatt gewähren", "Ohne Rabatt weiter") = vbYes Then
                    ' Example: amount 100 with discount 0.1 becomes 100 - 10 = 90, rounded to two
                    ' decimals, after the dialog showed "10%". The row amount is overwritten
                    ' because it was already set to the undiscounted value above.
                    Me.Betrag = Math.Round(Me.Betrag - Me.Betrag * Kunden_Rabatt, 2)
                    CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Betrag = Me.Betrag
                End If
            End If
        End If
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.AnlageZeit = Now
        ' CByte throws an OverflowException for a group outside 0–255, which happens before
        ' anything is saved.
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.AdrGruppe = CByte(Me.Kunden_Gruppe)
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.AdrNummer = Me.Kunden_Nummer
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.Erledigt = False
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.KassenNr = m_HautpForm.KassenNr
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.LetzterAbgleich = Now
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.MWST = CShort(Mwst)
        ' The stored factor is looked up in the global settings from the string form of the
        ' selected rate.
        CType(objAnzahlung.Rows(0), clsDaten_Anzahlungen_Row_Definition).Row.MWST_Satz = VorgabenVerwalten.globalVorgaben.GetMwstFaktor(CStr(Mwst), False, False)
        ' Saving comes before the position and the display, so if Speichern throws, no till
        ' position is created and the view stays open.
        objAnzahlung.Rows(0).Speichern()


        KassenVorgangErzeugen(objAnzahlung)
        DisplayAnzeigen(Me.ReservierungsNummer, Me.Betrag)
        Anzahlung_Ende()
    End Sub
    ''' <summary>
    ''' Writes two lines to the customer display only when DisplayTyp is above 0, and skips the
    ''' write (still returning True) when the reservation number matches the last one shown. Line
    ''' one is "Anzahlung: " plus the number, cut to 20 characters. Line two right-aligns the
    ''' "standard"-formatted amount in 8 characters, e.g. 12.5 becomes "   12.50", followed by the
    ''' house currency. Any exception yields False.
    ''' </summary>
    Private Function DisplayAnzeigen(ReservierungsNummer As String, Betrag As Double) As Boolean
        Try
            If Not VorgabenVerwalten.globalVorgaben.DisplayTyp > 0 Then
                Return True
            End If
            If MerkeDisplayText = ReservierungsNummer Then
                Return True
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
    ''' <summary>
    ''' The command is created on first access and reused; its parameter is ignored.
    ''' </summary>
    Private cmdAnzahlung_OK As Basis.WPF.UiDelegateCommand
    Public ReadOnly Property doAnzahlung_OK() As System.Windows.Input.ICommand
        Get
            If cmdAnzahlung_OK Is Nothing Then
                cmdAnzahlung_OK = New Basis.WPF.UiDelegateCommand(
                    Sub(x) ExecCmdAnzahlung_OK())
            End If
            Return cmdAnzahlung_OK
        End Get
    End Property
    ''' <summary>
    ''' Every way out of this view ends here, returning the main form to its entry mode.
    ''' </summary>
    Private Sub Anzahlung_Ende()
        m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub
    Public Sub tbx_Anzahlung_Bezeichnung_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
    End Sub
    ''' <summary>
    ''' Escape ends the entry without saving; marking it handled keeps the key from reaching other
    ''' handlers.
    ''' </summary>
    Public Sub AnzahlungSucheKeyDown(sender As Object, e As Input.KeyEventArgs)
        If e.Key = Input.Key.Escape Then
            e.Handled = True
            Anzahlung_Ende()
        End If
    End Sub
    ''' <summary>
    ''' Only the first TextChanged fills the field; TryCast leaves it Nothing if the sender is not a
    ''' TextBox.
    ''' </summary>
    Public Sub tbx_Anzahlung_Betrag_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        If AnzahlungBetragFeldInForm Is Nothing Then
            AnzahlungBetragFeldInForm = TryCast(sender, System.Windows.Controls.TextBox)

        End If
    End Sub
    ''' <summary>
    ''' Sets the starting state: amount 0, the configured receipt text as description, no
    ''' reservation number, VAT rate Satz2, and the main form's VAT selection default set to 2 to
    ''' match.
    ''' </summary>
    Private Sub Init()
        Me.Betrag = 0
        Me.Bezeichnung = VorgabenVerwalten.globalVorgaben.AnzahlungBonText
        Me.ReservierungsNummer = ""
        Me.Mwst = Vorgabewerte.eMwsSatz.Satz2
        m_HautpForm.MwstAuswahlDefaultSetzen = 2
    End Sub

    Public Sub New(hauptForm As clsUiKasseMain)
        MyBase.New
        m_HautpForm = hauptForm
        Init()
    End Sub

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface's PropertyChanged event under the given property name, the way all
    ''' setters in this class notify the view.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
