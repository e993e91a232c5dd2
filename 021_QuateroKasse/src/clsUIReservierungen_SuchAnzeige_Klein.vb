' View model for a compact reservation search list in the cash register. It loads reservation
' rows, and when the selection changes it updates the OK button text. It also pushes the chosen
' reservation's address group, address number and number into the main form's open-reservation
' display and reloads it. The OK button and a double-click both hand the first selected
' reservation to the main form as a down payment. Cancel and Escape return the register to capture
' mode. The constructor must receive the main form, because almost every action goes through it.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports System.Windows.Input

Public Class clsUIReservierungen_SuchAnzeige_Klein
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Property KassenNr As Integer
    Public Property ReservierungsNummer As String
    Private m_btnOK_Text As String = "OK"
    '''<summary>Zeige den Text jeweiliger TopBox im Button rechts des Textbox von TopBox an</summary>
    Public Property btnOK_Text() As String
      Get
        Return m_btnOK_Text
      End Get
      Set(value As String)
        ' Any value other than "OK" is wrapped, so a price string such as "12,50€" becomes
        ' "Reservierung: 12,50€ übernehmen". Setting "OK" restores the plain caption.
        If value <> "OK" Then
          m_btnOK_Text = "Reservierung: " & value & " übernehmen"
        Else
          m_btnOK_Text = value
        End If
        PropertyChanged("btnOK_Text")
      End Set
    End Property

    Private m_HautpForm As clsUiKasseMain
    Private m_dtGefundeneReservierungen As DataTable

    Private cmddoBtnAbbrechen As UiDelegateCommand
    '---Die Delegates für Abbruch Reservierungssuche
    Public ReadOnly Property doBtnAbbrechen() As System.Windows.Input.ICommand
      Get
        ' The command is created on first access, and the same instance is returned afterwards, so
        ' bindings keep one command object.
        If cmddoBtnAbbrechen Is Nothing Then
          cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf ReservierungSuchenEnde)
        End If
        Return cmddoBtnAbbrechen
      End Get
    End Property

    Private cmddoBtnOK As UiDelegateCommand

    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
      RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Private cmdReservierungSucheMouseDoubleClick As UiDelegateCommand
    Public ReadOnly Property ReservierungSucheMouseDoubleClickCmd As ICommand
      Get
        If (cmdReservierungSucheMouseDoubleClick Is Nothing) Then
          ' Double-click and the OK button both end up in ReservierungAnKasseÜbergeben, so the two
          ' ways of confirming behave identically.
          cmdReservierungSucheMouseDoubleClick = New UiDelegateCommand(AddressOf ReservierungAnKasseÜbergeben)
        End If
        Return cmdReservierungSucheMouseDoubleClick
      End Get
    End Property

    Public ReadOnly Property doBtnOK() As ICommand
      Get
        If cmddoBtnOK Is Nothing Then
          cmddoBtnOK = New UiDelegateCommand(AddressOf ReservierungAnKasseÜbergeben)
        End If
        Return cmddoBtnOK
      End Get
    End Property

    Private m_SelectedItemList As Object

    Public Property SelectedItemList As Object
      Get
        Return m_SelectedItemList
      End Get
      Set(value As Object)
        ' Storing the selection immediately triggers ReservierungNummerLesen, so selecting a row
        ' updates the button caption and the detail display without any further call.
        m_SelectedItemList = value
        PropertyChanged("SeletedItmeList")
        PropertyChanged("objGefundeneReservierungen")
        ReservierungNummerLesen()
      End Set
    End Property

    Private m_Rows As clsDaten_KundenReservierungen_Anzeige
    Public Property Rows As clsDaten_KundenReservierungen_Anzeige
      Get
        Return m_Rows
      End Get
      Set(value As clsDaten_KundenReservierungen_Anzeige)
        m_Rows = value
        PropertyChanged("Rows")
      End Set
    End Property

    '---------------------------------------------------------------------
    '''<summary>Textbox: Berechnet meine Textgrösse an den Text von TopBox</summary>
    '---------------------------------------------------------------------
    Public ReadOnly Property TextGroesse() As Integer
      Get
        ' Font size follows row height: the main form's base size is shifted by (height − 30) / 5.
        ' For example, height 45 adds 3, height 30 adds 0 and height 20 subtracts 2. Fractions are
        ' rounded when converting to Integer.
        Return m_HautpForm.TextGroesse_Positionen_MinusZwei + ((UtilInt.NZ(ZeilenHöhe) - 30) / 5)
      End Get
    End Property

    Public Property ZeilenHöhe() As Integer
      Get
        ' The row height lives in the global defaults rather than in this instance, so every user
        ' of that default sees the same value.
        Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Reservierung
      End Get
      Set(ByVal Value As Integer)
        VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Reservierung = Value
        ' TextGroesse is derived from ZeilenHöhe, so it is re-announced whenever the height
        ' changes.
        Call PropertyChanged("TextGroesse")
        Call PropertyChanged("ZeilenHöhe")
      End Set
    End Property
    '---------------------------------------------------------------------
    '''<summary>Übergibt die markierte Reservierung zum Einlesen in Kaufliste</summary>
    '---------------------------------------------------------------------
    Public Sub ReservierungSucheMouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
      'kann auch über textblock sein, sonst klickt man nur in leere Fläche daneben, 
      If e.OriginalSource.GetType().ToString = "System.Windows.Controls.TextBlock" Or _
          e.OriginalSource.GetType().ToString = "System.Windows.Controls.Grid" Then  'bei viereck neben Preis
        ' The transfer runs only when the click landed on a TextBlock or Grid. A click on empty
        ' space next to the row therefore does nothing.
        ReservierungAnKasseÜbergeben()
      End If
      ' Focus moves to the amount field even when no transfer happened.
      m_HautpForm.objAnzahlung_Anlegen.BetragsFeldFocusSetzen()
    End Sub 'doppelt angeklicktZeitraum

    '---------------------------------------------------------------------
    '''<summary>Lesen der ausgewählten Reservierungsnummer,
    ''' um Daten für Textbox (Reservierungsnummer) und Button oberen Reiter zu zeigen</summary>
    '---------------------------------------------------------------------
    Private Sub ReservierungNummerLesen()
      Try
        If Not SelectedItemList Is Nothing Then
          ' SelectedItemList is typed as Object, so Count, the index and the row fields are
          ' resolved late-bound at runtime. Only the first selected item is used.
          If SelectedItemList.Count > 0 Then
            If Not Rows Is Nothing Then
              ' Nothing is read until rows have been loaded, which avoids stale selections on an
              ' empty list.
              If Rows.Rows.Count > 0 Then
                ReservierungsNummer = UtilString.NZ(SelectedItemList(0).VorgangNr)
                btnOK_Text = UtilDouble.SetNachkomma(SelectedItemList(0).Preis, 2).ToString & "€"

                ' The detail display is only refreshed if the main form has created it. Its
                ' ReservierungsNummer setter trims a 12-character number starting with "R" to the
                ' 8 characters after the R.
                If Not m_HautpForm.objOffeneReservierungenGefunden Is Nothing Then
                  m_HautpForm.objOffeneReservierungenGefunden.AdrGruppe = UtilInt.NZ(SelectedItemList(0).AdrGruppe)
                  m_HautpForm.objOffeneReservierungenGefunden.AdrNummer = UtilInt.NZ(SelectedItemList(0).AdrNummer)
                  m_HautpForm.objOffeneReservierungenGefunden.ReservierungsNummer = UtilString.NZ(SelectedItemList(0).VorgangNr)
                  ' The display reloads with all three filter values just set, so it shows the
                  ' selected reservation's details.
                  m_HautpForm.objOffeneReservierungenGefunden.ReservierungenAnzeigen()
                End If

              End If
            End If
          End If
        End If
      Catch ex As Exception
        ' Any error in reading the selection is shown in full in a message box and not passed on,
        ' so the selection change itself still completes.
        MsgBox(ex.ToString)
      End Try
    End Sub
    '---------------------------------------------------------------------
    ''' <summary>
    ''' ´TextBox zeigen auf der rechten Seite,
    ''' Visibility setzen
    ''' </summary>
    '---------------------------------------------------------------------
    Private Sub ReservierungAnKasseÜbergeben()
      Dim lKundenNr As Integer = 0
      Dim lAdrNummer As Integer = 0

      If Not SelectedItemList Is Nothing Then
        If SelectedItemList.Count > 0 Then
          m_HautpForm.AnzahlungVisibility = System.Windows.Visibility.Visible
          ' The customer number is looked up by VorgangNr. Single quotes are doubled so the number
          ' stays inside the SQL string literal.
          lKundenNr = UtilInt.NZ(Vorgabewerte.SqlConnector.DLookUp("KundenNr", "Artikel_KundenReservierung", "VorgangNr='" & Replace(SelectedItemList(0).VorgangNr & "", "'", "''") & "'"))
          ' The address number is fixed at 1 for the customer passed to the receipt.
          lAdrNummer = 1
          m_HautpForm.KundenInfosInBeleg(lKundenNr, lAdrNummer, True, True, False)
          m_HautpForm.objAnzahlung_Anlegen.ReservierungsNummer = SelectedItemList(0).VorgangNr
          m_HautpForm.objAnzahlung_Anlegen.Betrag = SelectedItemList(0).Preis
          m_HautpForm.objAnzahlung_Anlegen.Mwst = CType(SelectedItemList(0).MwstKz, Vorgabewerte.eMwsSatz)
          ' The label is cut to at most 50 characters. The note below says it is also used when
          ' matching text elsewhere, so changing its format affects that matching.
          m_HautpForm.objAnzahlung_Anlegen.Bezeichnung = UtilString.Left(VorgabenVerwalten.globalVorgaben.AnzahlungBonText & ": " & SelectedItemList(0).VorgangNr, 50)
          '***WICHTIG für die Bezeichnung, denn diese wird auch bei der Auswahl verwendet in Text->vgl. ArtikelSuchText() in BUF1
          m_HautpForm.Reservierungen_GefundenVisibility = System.Windows.Visibility.Hidden
          '***Hierbei werden die Reservierungsdaten in die Kasse übergeben
          m_HautpForm.SeitenLeisteBreiteSetzen(False)
          ' Focus lands on the amount field so the cashier can immediately confirm or edit the
          ' pre-filled down payment.
          m_HautpForm.objAnzahlung_Anlegen.BetragsFeldFocusSetzen()
        End If
      End If
    End Sub

    '---------------------------------------------------------------------
    '''<summary>Reservierungsuche abbrechen</summary>
    '---------------------------------------------------------------------
    Public Sub SucheAbbrechen()
      ' Public entry point sharing the same end routine as the cancel command and the Escape key.
      ReservierungSuchenEnde()
    End Sub

    Private m_AktuelleZeile_Reservierungen_SchnellSuche As Object
    Public Property AktuelleZeile_Reservierungen_SchnellSuche() As Integer
      Get
        ' Backed by an Object field. Before the first assignment the field is Nothing, and CType
        ' turns that into 0.
        Return CType(m_AktuelleZeile_Reservierungen_SchnellSuche, Integer)
      End Get
      Set(ByVal Value As Integer)
        m_AktuelleZeile_Reservierungen_SchnellSuche = Value
        PropertyChanged("AktuelleZeile_Reservierungen_SchnellSuche")
      End Set
    End Property

    Public Property dtGefundeneReservierungen() As DataTable
      Get
        Return m_dtGefundeneReservierungen
      End Get
      Set(ByVal Value As DataTable)
        m_dtGefundeneReservierungen = Value
        PropertyChanged("dtGefundeneReservierungen")
      End Set
    End Property


    '---------------------------------------------------------------------
    ''' <summary>
    ''' Anzeige Reservierungssuche Ende,
    ''' Reservierung vorweg übergeben, 
    ''' Übergabe Kasse
    ''' </summary>
    '---------------------------------------------------------------------
    Private Sub ReservierungSuchenEnde()
      m_HautpForm.KasseAufErfassenModusSetzen()
    End Sub

    '---------------------------------------------------------------------
    ''' <summary>
    ''' Esc-Taste führt zu Beenden und Ausblenden Textbox Suche,
    ''' Enter bestätigt Suchtext
    ''' </summary>
    '---------------------------------------------------------------------
    Public Sub ReservierungenSucheKeyDown(sender As System.Object, e As System.Windows.Input.KeyEventArgs)
      If e.Key = Key.Escape Then
        ' Marking the key as handled stops Escape from being routed further. All other keys pass
        ' through untouched.
        e.Handled = True
        ReservierungSuchenEnde()
      End If
    End Sub

    '---------------------------------------------------------------------
    '''<summary>Lese die Alle Vorwegbestellungen DB-Tabelle mit 2 Feldern aka 1. Adresse (select reservierung is null,)
    ''' wenn ausfüllbar, dann select reservierung like his.suchtext, orderby datum desc</summary>
    '''<remarks></remarks>
    '---------------------------------------------------------------------
    Public Sub ReservierungenAnzeigen()
      ' Reloads using whatever filter state Rows already holds. Rows is never Nothing here,
      ' because the constructor calls Init.
      Rows.GetCollection()
    End Sub

#Region "clsUIVorwegReservierungenGefunden"
    Private Sub Init()
      ' Assigning through the property raises the change notification, so bound views pick up the
      ' new collection.
      Rows = New clsDaten_KundenReservierungen_Anzeige
    End Sub
    Public Sub New(ByVal hauptForm As clsUiKasseMain)
      ' The main form must be set before Init and before any command runs, since nearly every
      ' action dereferences it.
      m_HautpForm = hauptForm
      Init()
    End Sub

#End Region
  End Class
