' Code-behind for a settings view whose ModemBestViewModel is configured from the selected tree
' entry in the main window. On load it picks a target format and which fields to show, then loads
' the data. It saves the data when the view unloads or the main window closes. The label-printing
' checkbox and combo box handlers check a stored boolean setting. They either turn that setting on
' after the user confirms, or reset the view model's label options.
Imports System.Windows
Imports System.Windows.Controls.Primitives
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben

Public Class Setup_ModemBestView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' If there is no MainWindowModel or no selected tree text, nothing is configured and LoadData
    ''' is not called.
    ''' </summary>
    Private Sub Setup_ModemBestView_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If Not MainWindowModel Is Nothing Then
            Dim SelectedTreeItemText As String = MainWindowModel.GetSelectedTreeItemText
            If Not SelectedTreeItemText Is Nothing Then
                Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
                ' Hidden by default so that only the "BAG - IBU" branch, which sets it to Visible,
                ' shows the BWA format field.
                ArcVm.BwaFormatVisibility = Windows.Visibility.Hidden
                ' Each case sets Zielformat and the visibility flags before LoadData runs, so the
                ' data is loaded for that format. Some tree texts map to different format strings,
                ' for example "Zeitfracht" to "K&V/KNO" and both "ICMedienhaus" and "SCM" to
                ' "ICM". A text matching no case leaves Zielformat as it was but still reaches
                ' LoadData.
                Select Case SelectedTreeItemText
                    Case "Umbreit"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "Umbreit"
                        ' Reads a stored boolean setting under a key specific to this provider,
                        ' with False when none is stored. The Zeitfracht and Bratavan branches do
                        ' the same with their own keys.
                        ArcVm.SofortanfrageVerwenden = VorgabeBool.GetVorgabewert("Sofortanfrage_Umbreit", False)
                        ArcVm.SofortanfrageVisibility = Windows.Visibility.Visible
                    Case "Anabel"
                        ArcVm.AbteilungErmittelnEinblenden = True
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.AbteilungInBwaSatz = VorgabeBool.GetVorgabewert("AbteilungInBWASatzAnabel", False)
                        ArcVm.Zielformat = "Anabel"

                    Case "Asaph"
                        ArcVm.MailboxEinstellungenFelderEinblenden = False
                        ArcVm.Zielformat = "ASAPH"
                    Case "BAG - IBU"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "BAG"
                        ArcVm.BwaFormatVisibility = Windows.Visibility.Visible
                        ' Loads here and leaves the handler, so the shared LoadData after the
                        ' Select is not run a second time.
                        ArcVm.LoadData()
                        Exit Sub
                    Case "Zentrale"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "Zentrale"
                    Case "Grundeinstellungen"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "BridaVio"
                        ArcVm.LoadData()
                        Exit Sub
                    Case "ICMedienhaus", "SCM"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "ICM"
                    Case "Zeitfracht"
                        ArcVm.AbteilungErmittelnEinblenden = True
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.Zielformat = "K&V/KNO"
                        ArcVm.SofortanfrageVerwenden = VorgabeBool.GetVorgabewert("Sofortanfrage_KNV", False)
                        ArcVm.AbteilungInBwaSatz = VorgabeBool.GetVorgabewert("AbteilungInBWASatzKNO", False)
                        ArcVm.SofortanfrageVisibility = Windows.Visibility.Visible
                    Case "Könemann"
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.StationsnameEinblenden = True
                        ArcVm.Zielformat = "KOE"
                    Case "Bratavan"
                        ArcVm.AbteilungErmittelnEinblenden = True
                        ArcVm.MailboxEinstellungenFelderEinblenden = True
                        ArcVm.SofortanfrageVerwenden = VorgabeBool.GetVorgabewert("Sofortanfrage_Bratavan", False)
                        ArcVm.AbteilungInBwaSatz = VorgabeBool.GetVorgabewert("AbteilungInBWASatzBratavan", False)
                        ArcVm.Zielformat = "Bratavan"
                        ArcVm.SofortanfrageVisibility = Windows.Visibility.Visible
                End Select
                ArcVm.LoadData()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Bound to both MainWindowClosing and Unloaded, so SaveData runs on each of these events that
    ''' fires.
    ''' </summary>
    Private Sub Setup_ModemBestView_Closing(sender As Object, e As EventArgs) Handles MyClass.MainWindowClosing, MyClass.Unloaded
        Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
        ArcVm.SaveData()
    End Sub

    ''' <summary>
    ''' Shows fixed help text only, listing the accepted telephone-number syntax for the FTP
    ''' clients.
    ''' </summary>
    Public Sub btnSyntaxInfo_Clicked(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnSyntaxInfo.Click
        MsgBox("Neuer FTP-Client: FTPDLL:ANBIETER" & vbNewLine &
               "Alter FTP-Client: FTP:Anbieter oder L_FTP_ANBIETER" & vbNewLine &
               "UMBREIT: UMBREITFTP" & vbNewLine &
               "IBU: IBUFTP" & vbNewLine &
               "Könemann: KOEFTP",
                MsgBoxStyle.Information,
                "Telefonnummer Info")
    End Sub

    ''' <summary>
    ''' Acts only while the stored ELSVerarbeitung_DOTNETBuchenDrucken setting is False. Confirming
    ''' stores True and leaves the box checked. Any other answer clears both label options, so the
    ''' view model does not stay in a printing state the setting does not support.
    ''' </summary>
    Private Sub EtikettenDrucken_ChkBox_Checked(sender As Object, e As RoutedEventArgs)
        Dim DotNetDruckenAktiv As Boolean = VorgabeBool.GetVorgabewert("ELSVerarbeitung_DOTNETBuchenDrucken", False)
        If (DotNetDruckenAktiv = False) Then
            Dim result As Integer = EvrovanWpfMsgBox.Show("SetupModemBestView",
                                                          "CheckDotNetBuchungAktiv",
                                                          "Etikettendruck beim BS-Wareneingang funktioniert nur in Verbindung mit BuchungsmodulV2." + vbNewLine + "Möchten Sie dies jetzt aktivieren?",
                                                          "Etikettendruck aktivieren",
                                                          "Ja, BuchungsmodulV2 aktivieren",
                                                          "Abbrechen")


            ' The dialog result is compared with MsgBoxResult.Yes, so only that exact value counts
            ' as confirmation.
            If (result = MsgBoxResult.Yes) Then
                VorgabeBool.SaveVorgabewert("ELSVerarbeitung_DOTNETBuchenDrucken", True)
            Else
                Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
                ArcVm.EtikettenDrucken = False
                ArcVm.EtikettenFuerReservierteArtikel = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labels for reserved articles require label printing in general, so checking this box also
    ''' turns EtikettenDrucken on.
    ''' </summary>
    Private Sub ReservierteArtikelEtikettenDrucken_ChkBox_Checked(sender As Object, e As RoutedEventArgs)
        Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
        ArcVm.EtikettenDrucken = True
    End Sub

    ''' <summary>
    ''' Applies the same rule in reverse: unchecking label printing also clears labels for reserved
    ''' articles.
    ''' </summary>
    Private Sub EtikettenDrucken_ChkBox_Unchecked(sender As Object, e As RoutedEventArgs)
        Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
        ArcVm.EtikettenFuerReservierteArtikel = False
    End Sub

    ''' <summary>
    ''' Same check as the checkbox handler, applied to the combo box selection.
    ''' </summary>
    Private Sub EtikettenVorgabeComboBox_SelectionChanged(sender As Object, e As Controls.SelectionChangedEventArgs)
        Dim DotNetDruckenAktiv As Boolean = VorgabeBool.GetVorgabewert("ELSVerarbeitung_DOTNETBuchenDrucken", False)
        Dim ArcVm As ModemBestViewModel = TryCast(Me.DataContext, ModemBestViewModel)
        If (DotNetDruckenAktiv = False) Then
            ' No prompt appears when the selection is the "no labels" option, because that choice
            ' needs no printing module.
            If (ArcVm.EtikettenDruckOption_KeineEtiketten.Equals(ArcVm.SelectedEtikettenDruckOption) = False) Then
                Dim result As Integer = EvrovanWpfMsgBox.Show("SetupModemBestView",
                                                          "CheckDotNetBuchungAktiv",
                                                          "Etikettendruck beim BS-Wareneingang funktioniert nur in Verbindung mit BuchungsmodulV2." + vbNewLine + "Möchten Sie dies jetzt aktivieren?",
                                                          "Etikettendruck aktivieren",
                                                          "Ja, BuchungsmodulV2 aktivieren",
                                                          "Abbrechen")
                If (result = MsgBoxResult.Yes) Then
                    VorgabeBool.SaveVorgabewert("ELSVerarbeitung_DOTNETBuchenDrucken", True)
                Else
                    ArcVm.EtikettenDrucken = False
                    ArcVm.EtikettenFuerReservierteArtikel = False
                    ' Resets the selection to the "no labels" option. If this change raises the
                    ' handler again, the check above skips a second prompt.
                    ArcVm.SelectedEtikettenDruckOption = ArcVm.EtikettenDruckOption_KeineEtiketten
                End If
            End If
        End If
    End Sub


End Class
