' Dialog that collects print limits for address notes and hands them to the caller as a
' NotizDruckFilter plus a preview flag. The limits are a capture-date range, a follow-up date
' range and a person. On load it fills both person lists from the resources table and preselects
' "Alle". Either print button builds the filter and closes with OK; any other close leaves Cancel.
' Callers should read DruckFilter and DruckOption_Vorschau only after an OK result, because only
' the print buttons assign them.
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein

Public Class AdrNotizenDruckEingrenzung

    Private Sub AdrNotizenDruckEingrenzung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadFormular()
    End Sub

    Private Sub AdrNotizenDruckEingrenzung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing through Abbrechen or the window box ends as Cancel, so callers can test for OK
        ' alone.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub LoadFormular()
        ctlErfassungsDatum.Text = "Heute"

        ' The query returns program users plus the row named 'Alle', and the preselection of
        ' "Alle" below relies on that row.
        cmbBearbeiter.DataSource = AdrConnect.SqlConnector.GetData("SELECT pm_Ressourcen.Bezeichnung FROM pm_Ressourcen WHERE (((pm_Ressourcen.IstProgBenutzer)<>0)) OR (((pm_Ressourcen.Bezeichnung)='Alle')) ORDER BY pm_Ressourcen.Bezeichnung")
        cmbBearbeiter.DisplayMember = "Bezeichnung"
        cmbBearbeiter.ValueMember = "Bezeichnung"
        cmbBearbeiter.SelectedValue = "Alle"

        cmbErfasser.DataSource = AdrConnect.SqlConnector.GetData("SELECT pm_Ressourcen.Bezeichnung FROM pm_Ressourcen WHERE (((pm_Ressourcen.IstProgBenutzer)<>0)) OR (((pm_Ressourcen.Bezeichnung)='Alle')) ORDER BY pm_Ressourcen.Bezeichnung")
        cmbErfasser.DisplayMember = "Bezeichnung"
        cmbErfasser.ValueMember = "Bezeichnung"
        cmbErfasser.SelectedValue = "Alle"

    End Sub

    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        ' The flag is set before DialogResult closes the modal dialog, so the caller sees it.
        DruckOption_Vorschau = True
        Call DruckFilterSetzen()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        DruckOption_Vorschau = False
        Call DruckFilterSetzen()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub DruckFilterSetzen()
        ' A new filter is built on every click, so no values from an earlier run carry over.
        DruckFilter = New AdrDrucken.NotizDruckFilter(False, True)
        Dim DateRange = ctlErfassungsDatum.GetEingrenzung()

        DruckFilter.ErfassungsDatumVon = DateRange.Von
        DruckFilter.ErfassungsDatumBis = DateRange.Bis

        Dim DateRangeWiedervorlage = ctlWiedervorlageDatum.GetEingrenzung()
        DruckFilter.WiedervorlageDatumVon = DateRangeWiedervorlage.Von
        DruckFilter.WiedervorlageDatumBis = DateRangeWiedervorlage.Bis

        ' An empty or "Alle" selection leaves the person field at the filter's default.
        If Not UtilString.IsStringLeer(cmbErfasser.SelectedValue) Then
            If UtilString.NZ(cmbErfasser.SelectedValue) <> "Alle" Then
                DruckFilter.Erfasser = CStr(cmbErfasser.SelectedValue)
            End If
        End If
        If Not UtilString.IsStringLeer(cmbBearbeiter.SelectedValue) Then
            If UtilString.NZ(cmbBearbeiter.SelectedValue) <> "Alle" Then
                DruckFilter.Erfasser = CStr(cmbBearbeiter.SelectedValue)
            End If
        End If

    End Sub

    Public Property DruckOption_Vorschau As Boolean

    Public Property DruckFilter As AdrDrucken.NotizDruckFilter
End Class
