' Dialog that takes an address and its statistic totals, points the template control at the
' program's data and local paths when loaded, and lets the user preview or print. Both buttons run
' Drucken, which reads the date range and closes the form with OK, while every other way of
' closing yields Cancel.
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Belletra.Adressen.Allgemein
Imports BelleTra.Basis.ListControls
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Belletra.Faktura.Access
Public Class AdrStatistikDrucken
    Inherits EvrovanForm
#Region "Declarations"
    Private m_AdrDruck As AdrDrucken
#End Region

#Region "New"
    ''' <summary>
    ''' Stores both arguments in the public properties so the caller can read them back later.
    ''' </summary>
    Public Sub New(ByVal nAdr As Adresse, ByVal nStatSummen As AdrStatistikSummen)
        MyBase.New()
        InitializeComponent()
        'Init
        Me.Adresse = nAdr
        Me.AdrStatistikSummen = nStatSummen
        m_AdrDruck = New AdrDrucken
    End Sub
#End Region

#Region "Form Initialize"
    Private Sub AdrStatistikDrucken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Vorlagen Pfad zuweisen
        ctlVorlage.evrovanDatenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        ctlVorlage.evrovanLokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
    End Sub
    Private Sub AdrStatistikDrucken_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing by the cancel button or the window leaves Cancel, so the caller only has to test
        ' for OK.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

#Region "Drucken und Vorschau"
    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

#End Region

#Region "Formular drucken"
    ''' <summary>
    ''' nVorschau is True from the preview button and False from the print button.
    ''' </summary>
    Private Sub Drucken(ByVal nVorschau As Boolean)
        Dim DateRange As Quatero.Basis.Datentypen.DateRange = Me.ctlEingDatum.GetEingrenzung

        ' OK is set before Close so that the FormClosed handler keeps it and does not turn it into
        ' Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

        If Not (m_AdrDruck Is Nothing) Then
        End If

    End Sub
#End Region

#Region "Properties"
    Public Property Adresse As Adresse

    Public Property AdrStatistikSummen As AdrStatistikSummen

#End Region

    Private Sub btnFormulartypErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormulartypErstellen.Click
        If m_AdrDruck Is Nothing = False Then
        End If
    End Sub

End Class
