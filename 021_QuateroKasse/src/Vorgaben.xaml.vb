' Settings window for the cash register. Buttons and handlers write the chosen receipt type, print
' type, money-entry mode and default payment method into objVorgaben on the DataContext, which is
' reached late-bound. Init reads the same values back to check the matching buttons. A row
' selection in the grid is copied into the SelektierteZeile dependency property and into row
' indexes on the DataContext. BeimLaden stays True until Loaded fires, so the statistics checkbox
' asks for the admin password only on changes made after loading.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF


Public Class Vorgaben
    Inherits EvrovanWindow
#Region "Props"
    ''' <summary>
    ''' Defaults to row 1. The callback pushes the new value into grdKassen.SelectedIndex. That
    ''' raises SelectionChanged, which writes the same index back through the property. The callback
    ''' runs only when the value actually changes, so this round trip ends after one pass.
    ''' </summary>
    Public Shared ReadOnly SelektierteZeileProperty As DependencyProperty = DependencyProperty.Register("SelektierteZeile", GetType(Integer), GetType(Vorgaben), New PropertyMetadata(1, AddressOf SelektierteZeileChangedCallBack))
    Private Shared Sub SelektierteZeileChangedCallBack(ByVal inDependencyObject As DependencyObject, ByVal inEventArgs As DependencyPropertyChangedEventArgs)
        Dim tmpMainWindow As Vorgaben = CType(inDependencyObject, Vorgaben)

        tmpMainWindow.grdKassen.SelectedIndex = CInt(inEventArgs.NewValue)

        ' When no row matches the index, for example -1, SelectedItem is Nothing and scrolling is
        ' skipped.
        If tmpMainWindow.grdKassen.SelectedItem IsNot Nothing Then
            tmpMainWindow.grdKassen.ScrollIntoView(tmpMainWindow.grdKassen.SelectedItem)
        End If
    End Sub

    Public Property SelektierteZeile As Integer
        Get
            Return DirectCast(GetValue(SelektierteZeileProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(SelektierteZeileProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' sender must be an EvrovanDataGrid, or the CType throws. The index, including -1 when the
    ''' selection is cleared, goes both to SelektierteZeile and to Kassen_AktiveZeile on the
    ''' DataContext. Before a DataContext is set, only the property is updated.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs)
        Dim lokGridX As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        Dim lokIndex As Integer = lokGridX.SelectedIndex

        SelektierteZeile = lokIndex

        If DataContext IsNot Nothing Then
            DataContext.Kassen_AktiveZeile = lokIndex
        End If
    End Sub

    ''' <summary>
    ''' Unlike the handler above, this one does not touch SelektierteZeile. It only stores the
    ''' index, run through NZ with 0, in AktuelleZeile_Tasten.
    ''' </summary>
    Private Sub AktiveZeileInGridGeandert_StartTasten(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs)
        Dim lokGridX As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        Dim lokIndex As Integer = lokGridX.SelectedIndex

        If DataContext IsNot Nothing Then
            DataContext.AktuelleZeile_Tasten = NZ(lokIndex, 0)
        End If
    End Sub

    ''' <summary>
    ''' These public setters each write one enum value into objVorgaben and do nothing while
    ''' DataContext is Nothing. They assume objVorgaben itself is present.
    ''' </summary>
    Public Sub EingabeArt_Geldschein()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.KassierenEingabeArt = Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.Geldschein
        End If
    End Sub

    Public Sub EingabeArt_ZahlenFeld()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.KassierenEingabeArt = Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.ZahlenFeld
        End If
    End Sub

    Public Sub EingabeArt_Ohne()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.KassierenEingabeArt = Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.Keine
        End If
    End Sub

    Public Sub DefaultZahlart_Bar()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultZahlart = Quatero.Kasse.Daten.Vorgabewerte.eZahlungsArten.Bar
        End If
    End Sub

    Public Sub DefaultZahlart_EC()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultZahlart = Quatero.Kasse.Daten.Vorgabewerte.eZahlungsArten.EC
        End If
    End Sub

    Public Sub Art_Quittung()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultBeleg = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Quittung
        End If
    End Sub

    ''' <summary>
    ''' The button named for an invoice stores the A4 receipt type.
    ''' </summary>
    Public Sub Art_Rechnung()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultBeleg = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A4
        End If
    End Sub

    Public Sub Art_Keine()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultBeleg = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Keine
        End If
    End Sub

    Public Sub Art_A5()
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objVorgaben.DefaultBeleg = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A5
        End If
    End Sub

    ''' <summary>
    ''' Call this after the DataContext is set. It only ever sets IsChecked to True and never clears
    ''' a button. A stored value that matches no case leaves that group as it was. It also does
    ''' nothing when objVorgaben is Nothing.
    ''' </summary>
    Public Sub Init()
        If Me.DataContext IsNot Nothing Then

            If Me.DataContext.objVorgaben IsNot Nothing Then
                Select Case Me.DataContext.objVorgaben.DefaultBeleg
                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Quittung
                        btnQuittung.IsChecked = True

                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A4
                        btnRechnung.IsChecked = True

                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Keine
                        btnKeine.IsChecked = True

                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A5
                        btnA5.IsChecked = True
                End Select


                Select Case Me.DataContext.objVorgaben.KassierenEingabeArt
                    Case Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.Geldschein
                        btnEingabeArt_Geldschein.IsChecked = True
                    Case Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.ZahlenFeld
                        btnEingabeArt_Tasten.IsChecked = True
                    Case Quatero.Kasse.Daten.Vorgabewerte.eGeldEingabeArt.Keine
                        btnEingabeArt_Ohne.IsChecked = True
                End Select

                Select Case Me.DataContext.objVorgaben.DefaultZahlart
                    Case Quatero.Kasse.Daten.Vorgabewerte.eZahlungsArten.Bar
                        btnZahlungsart_Bar.IsChecked = True
                    Case Quatero.Kasse.Daten.Vorgabewerte.eZahlungsArten.EC
                        btnZahlungsart_EC.IsChecked = True
                End Select

                Select Case Me.DataContext.objVorgaben.DefaultDruckArt
                    ' A raw 0 is grouped with Quittung, so a print type of 0 also checks the
                    ' Quittung button. There is no case for Keine here, unlike the receipt type
                    ' above.
                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Quittung, 0
                        btnDruckArtQuittung.IsChecked = True
                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A4
                        btnDruckArtRechnung.IsChecked = True
                    Case Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A5
                        btnDruckArtA5.IsChecked = True

                End Select

            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' True from construction until Loaded. Checkbox events raised while the XAML initialises its
    ''' values therefore skip the password prompt.
    ''' </summary>
    Dim BeimLaden As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Vorgaben_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Shown on every close, whether or not anything changed. The Closing event is not
        ' cancelled.
        EvrovanWpfMsgBox.Show("", "", "Geänderte Einstellungen werden erst nach dem Neustart der Kasse aktiv", "Neustart erforderlich", "OK", "")

    End Sub

    Private Sub Vorgaben_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False
    End Sub

    Private Sub tbxTerminalNr_TextChanged(sender As Object, e As TextChangedEventArgs)

    End Sub

    Private Sub chkKasse99_Click(sender As Object, e As RoutedEventArgs)

        If chkKasse99.IsChecked.GetValueOrDefault Then
            ' Counts Kassen rows with KassenNr 99. Only when the count is 0 (or NZ yields 0) is a
            ' register named Nebenkasse inserted, with all three balances at 0. This keeps
            ' repeated ticks from adding duplicate rows. Unticking the box removes nothing.
            If NZ(Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.DCount("KassenNr", "Kassen", "KassenNr=99"), 0) = 0 Then
                Quatero.Kasse.Daten.Vorgabewerte.SqlConnector.RunSql("INSERT Into Kassen (KassenNr,KassenName,AnfangsBestand,AktuellerBestand,Endbestand) Values (99,'Nebenkasse',0,0,0)")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The three print-type handlers store into DefaultDruckArt, which Init reads back into the
    ''' btnDruckArt buttons.
    ''' </summary>
    Private Sub DruckArt_Bon(sender As Object, e As RoutedEventArgs)

        If DataContext IsNot Nothing Then
            DataContext.objVorgaben.DefaultDruckArt = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.Quittung
        End If

    End Sub

    Private Sub DruckArt_A4(sender As Object, e As RoutedEventArgs)

        If DataContext IsNot Nothing Then
            DataContext.objVorgaben.DefaultDruckArt = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A4
        End If

    End Sub

    Private Sub DruckArt_A5(sender As Object, e As RoutedEventArgs)

        If DataContext IsNot Nothing Then
            DataContext.objVorgaben.DefaultDruckArt = Quatero.Kasse.Daten.Vorgabewerte.eBelegArt.A5
        End If

    End Sub

    ''' <summary>
    ''' After loading, ticking the statistics box needs the admin password. If the check fails, the
    ''' box is reset to unchecked, which raises Unchecked rather than Checked and so does not prompt
    ''' again.
    ''' </summary>
    Private Sub EvrovanCheckBox_Checked(sender As Object, e As RoutedEventArgs)
        If chkStatistik.IsChecked.GetValueOrDefault Then
            If BeimLaden = False Then
                If Quatero.Kasse.Daten.DiverseFunktionen.AdminPasswortOK() = False Then
                    chkStatistik.IsChecked = False
                End If
            End If
        End If

    End Sub

    Private Sub EvrovanTextBox_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
        ' Fills the box with a UNC share path on this machine. On a computer named KASSE1 this
        ' gives \\KASSE1\BON.
        CType(sender, EvrovanTextBox).Text = "\\" & My.Computer.Name & "\" & "BON"
    End Sub

    Private Sub checkBelegTerminalübergreifenParken_Click(sender As Object, e As RoutedEventArgs) Handles checkBelegTerminalübergreifenParken.Click

        If DataContext IsNot Nothing Then
            ' Parking receipts across terminals is refused while KassenSichV_Aktiv is True. The
            ' user sees a message, and AusparkenÜberKassenHinweg is set back to False. When
            ' KassenSichV is off, the click changes nothing here.
            If DataContext.objVorgaben.KassenSichV_Aktiv = True And checkBelegTerminalübergreifenParken.IsChecked Then
                EvrovanWpfMsgBox.Show("Kasse Vorgaben", "Terminalübergreifendes Parken", "Bei aktiver KassenSichV ist das terminalübergreifende Parken nicht möglich", "Aktion nicht möglich", "OK")
                DataContext.objVorgaben.AusparkenÜberKassenHinweg = False
            End If
        End If

    End Sub

End Class
