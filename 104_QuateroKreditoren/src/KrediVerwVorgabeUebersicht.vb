Option Explicit On
Option Strict On

Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank

''' <summary>
''' Vorgaben Formular für Kreditoren
''' </summary>
Public Class KrediVerwVorgabeUebersicht

    'Merker für ursprünglichen Skontovorschlag Wert
    Dim oldSkontoVorschlagOPValue As Boolean

    Private m_IsOpening As Boolean = True
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()
    End Sub

    Private Sub KrediVerwVorgabeUebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Baseline for the change check in FormClosed.
        oldSkontoVorschlagOPValue = chkSkontovorschOP.Checked
        m_IsOpening = False
    End Sub

    Private Sub KrediVerwVorgabeUebersicht_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then

            ' Rebook the discount suggestion for all suppliers only when the settings were saved
            ' and the option actually differs from its value at load.
            If chkSkontovorschOP.Checked <> oldSkontoVorschlagOPValue Then
                'Bei allen Kreditoren den Skontovorschlag entsprechend buchen
                KrediAllgemeinConnect.Kreditoren_SkontoVorschlagBuchen("", -1, Not chkSkontovorschOP.Checked)
            End If
        End If
    End Sub

    Private Sub LoadFormular()
        ' Alternating stored value and display text; the combo box default "1" selects "offene
        ' Kreditoren".
        Me.cmbAnsichtOption.SetWerteliste("0;leere Ansicht;1;offene Kreditoren;2;letzte Auswahl")
    End Sub

End Class
