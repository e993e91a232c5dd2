''' <summary>
''' Dialog that gathers print limits for address notes and hands them back to its caller. The two
''' print buttons build a fresh NotizDruckFilter from the entry-date range, the resubmission-date
''' range and an optional clerk name, record whether a preview was wanted, and close the dialog with
''' OK. The caller should read DruckFilter and DruckOption_Vorschau only after an OK result.
''' </summary>
Public Class AdrNotizenDruckEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Sub AdrNotizenDruckEingrenzung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormular()
    End Sub

    Private Sub AdrNotizenDruckEingrenzung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any close other than the two print buttons, such as the cancel button or the window's
        ' close box, is reported as Cancel.
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub LoadFormular()
        'Notiz Datum ist das wichtigere Datum und auf heute eingestellt
        Me.ctlErfassungsDatum.Text = "Heute"

    End Sub

    Private Sub btnVorschau_Click(sender As Object, e As EventArgs) Handles btnVorschau.Click
        Me.DruckOption_Vorschau = True
        DruckFilterSetzen()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnDrucken_Click(sender As Object, e As EventArgs) Handles btnDrucken.Click
        Me.DruckOption_Vorschau = False
        DruckFilterSetzen()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub DruckFilterSetzen()
        ' A new filter is built on every confirmation, so values from an earlier run never carry
        ' over.
        Me.DruckFilter = New AdrDrucken.NotizDruckFilter(False, True, "")

        Dim eingrenz As Quatero.Basis.Datentypen.DateRange

        eingrenz = Me.ctlErfassungsDatum.GetEingrenzung
        Me.DruckFilter.ErfassungsDatumVon = eingrenz.Von
        Me.DruckFilter.ErfassungsDatumBis = eingrenz.Bis

        eingrenz = Me.ctlWiedervorlageDatum.GetEingrenzung
        Me.DruckFilter.WiedervorlageDatumVon = eingrenz.Von
        Me.DruckFilter.WiedervorlageDatumBis = eingrenz.Bis

        ' A blank clerk field leaves Sachbearbeiter as the constructor set it.
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Me.tbxBearbeiter.Text) = False Then
            Me.DruckFilter.Sachbearbeiter = Me.tbxBearbeiter.Text
        End If

    End Sub

    ''' <summary>
    ''' Tells the caller whether the user chose preview or direct printing.
    ''' </summary>
    Public Property DruckOption_Vorschau As Boolean
    Public Property DruckFilter As AdrDrucken.NotizDruckFilter
End Class
