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
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Voll", "8400")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Halb", "8300")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Ohne", "8200")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Lieferkosten", "X111")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_voll", "X222")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_halb", "X333")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("Fibu_Erlöskonto_0", "X444")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kasse", "1000")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Rechnung", "2000")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Gutschein", "1365")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Gutschrift", "1365")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Einzahlung", "1360")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Telecash", "1362")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kreditkarte", "1361")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Lastschrift", "1364")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Maestro", "1364")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bücherscheck", "1365")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Kassenabschöpfung", "1360")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Soll-Ist", "1000")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Voll", "4900")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Halb", "4901")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Auszahlung_Ohne", "4902")

            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Voll_Kasse_Datev", "8400")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Halb_Kasse_Datev", "8300")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Konto_Ohne_Kasse_Datev", "8200")


            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Telecash", "Telecash")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Kreditkarte", "Kreditkarte")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Lastschrift", "Lastschrift")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Maestro", "Maestro")
            Belletra.Basis.Vorgaben.Vorgabe.SaveVorgabewert("FiBu_Bez_Kassenabschöpfung", "Abschöpfung")
        Else
            MsgBox("Falsches PW", vbInformation, "Falsches PW")
        End If
    End Sub

    Public Sub New()
        MyBase.New
        Me.InitializeComponent()
        Me.DataContext = New Fibu_2ViewModel
        Dim strfix As String = Belletra.Basis.Vorgaben.Vorgabe.GetVorgabewert("FiBu_Export_Format", "1")
        If strfix = "1" Then
            Me.radiobtnAltesDatev.IsChecked = True
            Me.radiobtnNeuesDatev.IsChecked = False
        Else
            Me.radiobtnAltesDatev.IsChecked = False
            Me.radiobtnNeuesDatev.IsChecked = True
        End If
    End Sub

End Class
