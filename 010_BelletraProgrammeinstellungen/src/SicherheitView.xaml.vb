' Code-behind for the security settings checkboxes that guards each change with the admin
' password. Enabling either password prompt is refused while extended rights management is on,
' since that management already covers the prompt. Enabling extended rights clears both prompt
' boxes. BeimLaden suppresses all checks until the view has loaded, and BeimVerarbeiten marks a
' checkbox the code itself is reverting so that the event raised by the reversal is not treated as
' a user change.
Imports System.Windows
Imports Quatero.Basis.Forms
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten

Public Class SicherheitView
    Inherits VorgabeViewControl

    ''' <summary>
    ''' True from construction until Loaded, so IsChecked values set while the view is built and
    ''' bound do not trigger password prompts.
    ''' </summary>
    Private BeimLaden As Boolean
    ''' <summary>
    ''' Set just before the code reverts chkZugriffRechtePrüfen after a wrong password; the opposite
    ''' handler then only resets it instead of asking again.
    ''' </summary>
    Private BeimVerarbeiten As Boolean

    Public Sub New()
        InitializeComponent()
        BeimLaden = True
    End Sub

    Private Sub SicherheitView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        BeimLaden = False
    End Sub

    ''' <summary>
    ''' Handles only changes to checked. Setting the box back to False here raises Unchecked rather
    ''' than this event, so no loop occurs.
    ''' </summary>
    Private Sub chkPasswortAbfragen_Checked(sender As Object, e As RoutedEventArgs)
        If Not BeimLaden Then
            If chkPasswortAbfragen.IsChecked = True Then
                ' Asks for the password first. On success the box stays checked, unless extended
                ' rights management is also on, in which case it is rolled back with a notice.
                If DiverseFunktionen.AdminPasswortOK() Then
                    If chkZugriffRechtePrüfen.IsChecked <> True Then
                        ' Nix, alles OK
                    Else
                        EvrovanWpfMsgBox.Show("", "", "Sie haben die erweiterte Rechteverwaltung aktiviert. Die Passwortabfrage" & vbCrLf &
                                                      "für das Löschen von Gutscheinen und Anzahlungen ist dort bereits enthalten." & vbCrLf &
                                                      "Aktivierung wurde abgebrochen.", "Hinweis", "OK")
                        chkPasswortAbfragen.IsChecked = False

                    End If
                Else
                    chkPasswortAbfragen.IsChecked = False
                    EvrovanMsgBox.Show("Passwort nicht korrekt, Aktion wird abgebrochen!",
                                       EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rules as chkPasswortAbfragen_Checked, applied to the box for the voucher and down
    ''' payment prompt.
    ''' </summary>
    Private Sub chkPasswortAbfragenGutscheinAbzahlung_Checked(sender As Object, e As RoutedEventArgs)
        If Not BeimLaden Then
            If chkPasswortAbfragenGutscheinAbzahlung.IsChecked = True Then
                If DiverseFunktionen.AdminPasswortOK() Then
                    If chkZugriffRechtePrüfen.IsChecked <> True Then
                        ' Nix, alles OK
                    Else
                        EvrovanWpfMsgBox.Show("", "", "Sie haben die erweiterte Rechteverwaltung aktiviert. Die Passwortabfrage" & vbCrLf &
                                                      "für das Löschen von Gutscheinen und Anzahlungen ist dort bereits enthalten." & vbCrLf &
                                                      "Aktivierung wurde abgebrochen.", "Hinweis", "OK")
                        chkPasswortAbfragenGutscheinAbzahlung.IsChecked = False
                    End If
                Else
                    chkPasswortAbfragenGutscheinAbzahlung.IsChecked = False
                    EvrovanMsgBox.Show("Passwort nicht korrekt, Aktion wird abgebrochen!",
                                       EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
                End If

            End If
        End If
    End Sub

    Private Sub chkZugriffRechtePrüfen_Checked(sender As Object, e As RoutedEventArgs)
        ' During loading or a revert, nothing is checked and BeimVerarbeiten is cleared, which
        ' uses up the flag that the Unchecked handler set for its rollback.
        If Not BeimLaden And Not BeimVerarbeiten Then
            If chkZugriffRechtePrüfen.IsChecked = True Then
                If DiverseFunktionen.AdminPasswortOK() Then
                    Dim prüfen As Boolean? = chkZugriffRechtePrüfen.IsChecked
                    Dim alteAbfrage As Boolean? = chkPasswortAbfragen.IsChecked
                    ' Example: enabling extended rights while chkPasswortAbfragen is checked
                    ' unticks it and the voucher prompt box, then explains why.
                    If prüfen = True And alteAbfrage = True Then
                        chkPasswortAbfragen.IsChecked = False
                        chkPasswortAbfragenGutscheinAbzahlung.IsChecked = False
                        EvrovanMsgBox.Show("Die Passwortabfrage für Statistiken und Auswertungen wurde deaktiviert, weil diese Funktionalität in der erweiterten Zugriffsrechteverwaltung enthalten ist.",
                                           EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Else
                    ' Set first, so the Unchecked event raised by the next line is absorbed by
                    ' that handler instead of asking for the password again.
                    BeimVerarbeiten = True
                    chkZugriffRechtePrüfen.IsChecked = False
                    EvrovanMsgBox.Show("Passwort nicht korrekt, Aktion wird abgebrochen!",
                                       EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
                End If
            End If
        Else
            BeimVerarbeiten = False
        End If
    End Sub

    Private Sub chkZugriffRechtePrüfen_Unchecked(sender As Object, e As RoutedEventArgs)
        ' Mirror of the Checked handler: disabling extended rights also needs the admin password,
        ' and a wrong password checks the box again.
        If Not BeimLaden And Not BeimVerarbeiten Then
            If chkZugriffRechtePrüfen.IsChecked = False Then
                If DiverseFunktionen.AdminPasswortOK() Then
                    Dim prüfen As Boolean? = chkZugriffRechtePrüfen.IsChecked
                    Dim alteAbfrage As Boolean? = chkPasswortAbfragen.IsChecked
                    If prüfen = True And alteAbfrage = True Then
                        chkPasswortAbfragen.IsChecked = False
                        chkPasswortAbfragenGutscheinAbzahlung.IsChecked = False
                        EvrovanMsgBox.Show("Die Passwortabfrage für Statistiken und Auswertungen wurde deaktiviert, weil diese Funktionalität in der erweiterten Zugriffsrechteverwaltung enthalten ist.",
                                       EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Else
                    ' Checking the box again raises Checked, whose handler sees the flag and only
                    ' clears it.
                    BeimVerarbeiten = True
                    chkZugriffRechtePrüfen.IsChecked = True
                    EvrovanMsgBox.Show("Passwort nicht korrekt, Aktion wird abgebrochen!",
                                       EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
                End If
            End If
        Else
            BeimVerarbeiten = False
        End If
    End Sub

End Class
