' Code-behind for an import settings view: each of its three buttons fills the text boxes of one
' import source with fixed default values. Nothing is saved here; the values only go into the
' fields, where the user can still edit them before the view saves its settings.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Datenbank.Libras
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class PBSImportView
    Inherits VorgabeViewControl
    Private Sub PbsDe_Default_Click(sender As Object, e As RoutedEventArgs) Handles PbsDe_Default.Click
        Me.Hostname_PBSDeutschland.Text = "ftp2.pbs-holding.com"
        Me.PfadOnline_PBSDeutschland.Text = "/pl"
        Me.PfadLokal_PBSDeutschland.Text = "C:\Libras\PBS\Import\PBSDeutschland\"

    End Sub
    Private Sub PbsEasy_Default_Click(sender As Object, e As RoutedEventArgs) Handles PbsEasy_Default.Click
        Me.Hostname_PBSNetwork.Text = "ftp.anbieter.example"
        ' This source gets an empty online path, so only the host name and the local folder carry
        ' defaults.
        Me.PfadOnline_PBSNetwork.Text = ""
        Me.PfadLokal_PBSNetwork.Text = "C:\Libras\PBS\Import\PBSEasy\"

    End Sub
    Private Sub BuschData_Default_Click(sender As Object, e As RoutedEventArgs) Handles BuschData_Default.Click
        ' BuschData only has a local folder default; no host or online path is set for it.
        Me.txt_BuschData_PfadLokal.Text = "C:\Libras\PBS\Import\BuschData\"

    End Sub
End Class
