''' <summary>
''' A code-behind for a settings view. On construction it sets a new Fibu_2ViewModel as its
''' DataContext, then reads the stored "FiBu_Export_Format" value (default "1") and checks
''' radiobtnAltesDatev for "1" or radiobtnNeuesDatev for any other value. The btnStdSetzen handler
''' asks for a password, and only an exact match runs the rest. On a match it fills the text boxes
''' with defaults, with the fiscal-year start built as the current year followed by "0101". It then
''' writes a fixed set of account numbers and labels straight to the stored settings through
''' SaveVorgabewert. The text boxes themselves are not saved here, and a wrong entry only shows a
''' message box.
''' </summary>
Public Class Fibu_2View
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    Public Sub btnStdSetzen_Clicked(sender As Object, e As RoutedEventArgs) Handles btnStdSetzen.Click
        Dim TexteingabePw = InputBox("Diesen Knopf nur mit Helios zusammen verwenden", "Passwort Eingabe", "")
        If TexteingabePw = "<PASSWORD>" Then
            Me.txtWirtschaftsjahresbeginn.Text = Date.Today.Year.ToString & "0101"
            Me.txtSachkontennummernlänge.Text = 4
            Me.txtWährungskennzeichen.Text = "EUR"
            Me.txtStamm_Deb.Text = "EXTF_Stamm_Deb_[TS].csv"
            Me.txtBuchungsstapel.Text = "EXTF_Buchungsstapel_[TS]_[LfdNr].csv"
            Me.txtKassenstapel.Text = "EXTF_Kassenstapel_[TS]_[LfdNr].csv"
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Voll", "8400")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Halb", "8300")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Ohne", "8200")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Lieferkosten", "X111")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_voll", "X222")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_halb", "X333")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_0", "X444")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kasse", "1000")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Rechnung", "2000")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Gutschein", "1365")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Gutschrift", "1365")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Einzahlung", "1360")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Telecash", "1362")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kreditkarte", "1361")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Lastschrift", "1364")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Maestro", "1364")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bücherscheck", "1365")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kassenabschöpfung", "1360")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Soll-Ist", "1000")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Voll", "4900")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Halb", "4901")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Ohne", "4902")

            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Voll_Kasse_Datev", "8400")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Halb_Kasse_Datev", "8300")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Ohne_Kasse_Datev", "8200")


            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Telecash", "Telecash")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Kreditkarte", "Kreditkarte")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Lastschrift", "Lastschrift")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Maestro", "Maestro")
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Kassenabschöpfung", "Abschöpfung")
        Else
            MsgBox("Falsches PW", vbInformation, "Falsches PW")
        End If
    End Sub

    Public Sub New()
        MyBase.New
        Me.InitializeComponent()
        Me.DataContext = New Fibu_2ViewModel
        Dim strfix As String = Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("FiBu_Export_Format", "1")
        If strfix = "1" Then
            Me.radiobtnAltesDatev.IsChecked = True
            Me.radiobtnNeuesDatev.IsChecked = False
        Else
            Me.radiobtnAltesDatev.IsChecked = False
            Me.radiobtnNeuesDatev.IsChecked = True
        End If
    End Sub

End Class
