' Dialog for checking and editing the data of one address, identified by number and group.
' Loading, saving and changing the card number are handed to a clsUIAdressDatenPrüfen object held
' as DataContext and called late-bound. The constructor creates that object, and Init then reads
' its settings, so Init depends on DataContext already being set. OK saves before closing,
' Abbrechen closes without saving, and the receipt output choice is checked against the contact
' fields.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Public Class AdressDatenPrüfen
    Inherits EvrovanWindow


    ''' <summary>
    ''' Closes without calling AdressDatenSpeichern, so edits held in the context object are not
    ''' written.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adressnummer
    ''' </summary>
    Public Property AdrNummer As Integer

    Public Property AdrGruppe As Integer

    ''' <summary>
    ''' Copies the current AdrNummer and AdrGruppe into the context object before AdresseLesen, so
    ''' the read uses them. Callers set these properties first and then call Reload.
    ''' </summary>
    Public Sub Reload()

        If Not DataContext Is Nothing Then
            DataContext.AdrNummer = AdrNummer
        End If
        If Not DataContext Is Nothing Then
            DataContext.AdrGruppe = AdrGruppe
        End If


        If Not DataContext Is Nothing Then
            DataContext.AdresseLesen()
        End If

    End Sub

    ''' <summary>
    ''' The title selector keeps its XAML visibility when there is no context object.
    ''' </summary>
    Private Sub Init()

        If Not DataContext Is Nothing Then
            Me.cboTitel.Visibility = DataContext.OptionenSichtbar
        End If

    End Sub

    Public Sub New(ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer)

            Me.AdrNummer = 0
            Me.AdrGruppe = 0

            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

            Me.AdrGruppe = AdrGruppe
            Me.AdrNummer = AdrNummer

            ' The context object also gets both numbers in its constructor, so Reload is not
            ' needed for the first address.
            Me.DataContext = New clsUIAdressDatenPrüfen(AdrNummer, AdrGruppe)

            Init()

        End Sub

        Public Sub New()

            Me.AdrNummer = 0
            Me.AdrGruppe = 0

            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


            Me.DataContext = New clsUIAdressDatenPrüfen

            Init()

        End Sub

        ''' <summary>
        ''' Ausgaben Button OK gedückt
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

            If Not DataContext Is Nothing Then
                DataContext.AdressDatenSpeichern()
            End If

            Me.Close()

        End Sub

        Private Sub AdressDatenPrüfen_Closing(ByVal sender As Object, e As CancelEventArgs) Handles Me.Closing

        End Sub


        Private Sub AdressDatenPrüfen_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded

        End Sub

    Private Sub btnKartenNummerAendern_Click(sender As Object, e As RoutedEventArgs)

        If Not DataContext Is Nothing Then
            DataContext.KundenKartenNummerAendern()
        End If

    End Sub

    ''' <summary>
    ''' Output mode 1 needs an e-mail address and mode 2 a mobile number. If that field is empty, a
    ''' message is shown, the choice falls back to 0 and focus moves to the empty field. Resetting
    ''' to 0 raises this handler again, and that call passes both checks.
    ''' </summary>
    Private Sub cboBonAusgabeArt_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs)

        If Me.BonAusgabeArt.SelectedValue = 1 And UtilString.IsStringLeer(Me.eMail.Text) Then

            Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Bitte geben Sie zuerst eine Email-Adresse an", "Keine Email-Adresse", "OK")

            e.Handled = True

            Me.BonAusgabeArt.SelectedValue = 0

            e.Handled = True

            Me.eMail.Focus()

        End If

        If Me.BonAusgabeArt.SelectedValue = 2 And UtilString.IsStringLeer(Me.Handy.Text) Then

            Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Bitte geben Sie zuerst eine Mobilnummer an", "Keine Mobilnummer", "OK")

            Me.BonAusgabeArt.SelectedValue = 0

            Me.Handy.Focus()

        End If

    End Sub
End Class
