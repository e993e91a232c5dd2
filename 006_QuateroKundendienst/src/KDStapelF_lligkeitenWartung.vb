' A modal dialog lets the user choose to set the maintenance value, the invoice value, or both, on
' every record of the current service batch, and hands that choice back to the caller. The caller
' passes the batch creation option, which is used to count the batch records when the user
' confirms. Each "eintragen" checkbox turns its own value field on or off. Confirming fills
' ResultOptionen and closes with OK; every other way of closing ends as Cancel, and ResultOptionen
' then stays Nothing unless an earlier confirmation set it.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Forms

Public Class KDStapelFälligkeitenWartung
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Additional class"

    Public Class FälligkeitenWartungRechnungEintragenOption
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each ...Eintragen flag says whether that field is written at all; the matching ...Wert
        ''' flag holds the value to write, taken from chkWartung or chkRechnung.
        ''' </summary>
        Public Property WartungEintragen As Boolean
        Public Property WartungWert As Boolean
        Public Property RechnungEintragen As Boolean
        Public Property RechnungWert As Boolean
    End Class

#End Region

#Region "Properties"

    Public Property ResultOptionen As FälligkeitenWartungRechnungEintragenOption

#End Region

#Region "Membervariables"

    'option given from call
    Private _KDStapelErstellOption As KDStapelProvider.KDStapelErstellenOption = KDStapelProvider.KDStapelErstellenOption.TabelleAnzahl

#End Region

#Region "Constructor"

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' The parameterless constructor keeps the default TabelleAnzahl; this overload replaces it
    ''' after the designer setup has run.
    ''' </summary>
    Public Sub New(KDStapelErstellOption As KDStapelProvider.KDStapelErstellenOption)
        Me.New()

        Me._KDStapelErstellOption = KDStapelErstellOption

    End Sub

#End Region

#Region "Events"

    Private Sub KDStapelFälligkeitenWartung_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Turns Abbrechen, the window close box and any result other than OK into Cancel, so the
        ' caller only ever sees OK or Cancel.
        If Me.DialogResult <> DialogResult.OK Then
            'für alle Fälligkeiten eintragen abgebrochen
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub chkWartungEintragen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkWartungEintragen.CheckedChanged
        Me.FelderEnabledSetzen("Wartung", chkWartungEintragen.Checked)
    End Sub

    Private Sub chkRechnungEintragen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRechnungEintragen.CheckedChanged
        Me.FelderEnabledSetzen("Rechnung", chkRechnungEintragen.Checked)
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnEintragen_Click(sender As System.Object, e As System.EventArgs) Handles btnEintragen.Click
        Me.Cursor = Cursors.WaitCursor
        ' The record count is queried again on each click, with the wait cursor shown during the
        ' query.
        Dim AnzahlStapelSätze As Integer = KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(_KDStapelErstellOption, True, False)
        Me.Cursor = Cursors.Default

        ' With zero or fewer records, the dialog shows a hint and stays open.
        If AnzahlStapelSätze <= 0 Then
            MsgBox("Im Stapel sind keine Datensätze. Selektieren Sie zuerst Datenätze und klicken dann auf Stapel erstellen.", MsgBoxStyle.Exclamation, "Kundendienst Stapel eintragen")
            Exit Sub
        End If

        Dim FälligkeitenWartungRechnung As String
        ' Builds the label for the confirmation text. For example, both boxes checked gives
        ' "'Wartung' und 'Rechnung'". With neither checked, a warning is shown and the dialog
        ' stays open.
        If chkWartungEintragen.Checked = True AndAlso chkRechnungEintragen.Checked = True Then
            FälligkeitenWartungRechnung = "'Wartung' und 'Rechnung'"
        ElseIf chkWartungEintragen.Checked = True Then
            FälligkeitenWartungRechnung = "'Wartung'"
        ElseIf chkRechnungEintragen.Checked = True Then
            FälligkeitenWartungRechnung = "'Rechnung'"
        Else
            MsgBox("Sie müssen 'Wartung eintragen' oder 'Rechnung eintragen' erst aktivieren!", MsgBoxStyle.Exclamation, "Kundendienst Stapel eintragen")
            Exit Sub
        End If

        ' For example, 12 records with only Wartung checked asks whether the value 'Wartung'
        ' should change on all 12. Answering no leaves the dialog open and ResultOptionen as it
        ' was.
        If EvrovanMsgBox.Show(String.Format("Soll wirklich bei allen {0} Stapelsätzen der Wert {1} verändert werden?", AnzahlStapelSätze, FälligkeitenWartungRechnung), EvrovanMsgBoxStyle.ButtonYesNo, "Eintragen", "Abbrechen", "Kundendienst - Wartung/Rechnung eintragen") = EvrovanMsgBoxResult.EvrovanYes Then

            Me.ResultOptionen = New FälligkeitenWartungRechnungEintragenOption

            Me.ResultOptionen.WartungEintragen = Me.chkWartungEintragen.Checked
            Me.ResultOptionen.WartungWert = Me.chkWartung.Checked
            Me.ResultOptionen.RechnungEintragen = Me.chkRechnungEintragen.Checked
            Me.ResultOptionen.RechnungWert = Me.chkRechnung.Checked

            ' DialogResult is set before Close so that the FormClosing handler keeps OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

#End Region

End Class
