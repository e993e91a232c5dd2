' Settings view code-behind with two buttons. One restores the default shop split rule, and the
' other switches the manual BWA ignore filter, asking for confirmation only when it is switched
' on. Both changes are logged.
Imports System.ComponentModel
Imports System.Windows
Imports LibrasFTPDLL
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis

Public Class Setup_EingabeSettingView
Inherits VorgabeViewControl


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub RestoreShopSplittingButton_Click(sender As Object, e As RoutedEventArgs)
        ' Default split is the value "SHOP-" on the first field in the combo box.
        SplitWertTextBox.Text = "SHOP-"
        SplitFeldComboBox.SelectedIndex = 0
    End Sub

    Private Sub FilterCheckBoxSwitchButton_Click(sender As Object, e As RoutedEventArgs)
        ' IsChecked is a nullable Boolean, so an unchecked or undetermined box both count as off
        ' and lead to the confirmation.
        If ManuellIgnoreFilterVerwendenCheckBox.IsChecked Then
            Logging.Info(Logging.LibrasModul.ELS_Setup, "Benutzer hat den manuellen Filter zum ignorieren von BWA-Sätzen deaktiviert.")
            ManuellIgnoreFilterVerwendenCheckBox.IsChecked = False
            Return
        End If

        Dim ret = EvrovanWpfMsgBox.Show($"ProgrammeinstellungenELSSettings", "manualIgnoreFilterOn", "Möchten Sie die manuellen Filter für den Barsortimentswareneingang wirklich aktivieren?",
                                        "Warnung: BWA-Satz-Filter aktivieren", "Ja, wirklich aktivieren", "Nein, besser nicht aktivieren.")
        ' Any answer other than Yes leaves the filter off and writes no log entry.
        If ret = Windows.Forms.DialogResult.Yes Then
            Logging.Info(Logging.LibrasModul.ELS_Setup, "Benutzer hat den manuellen Filter zum Ignorieren von BWA-Sätzen aktiviert.")
            ManuellIgnoreFilterVerwendenCheckBox.IsChecked = True
        End If
    End Sub
End Class
