' Windows form that lets the user narrow a customer service batch by equipment macro, due-date
' type and due date, as one of the screens behind IKDStapelEingrForm. On Load it fills the combo
' boxes from SQL queries and sets their defaults. GetFilter then reads the current selections into
' a KDEingrFilter for the caller. SetBackColor lets the caller recolor the form.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Adressen.Allgemein
Imports Quatero.Kundendienst.Allgemein

Public Class KDStapelEingrenzungFälligkeit

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub KDStapelEingrenzungFälligkeit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
    End Sub

    Private Sub KDStapelEingrenzungFälligkeit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Lädt alle benötigten Daten zum Despleiß in das Formular
    ''' </summary>
    Private Sub LoadFormular()

        ' The two fixed rows come first, so "Alle" maps to -1 and "Keine" to 0, ahead of the real
        ' macro IDs from KD_MakrosKopf.
        Me.cmbAusstattung.DataSource = AdrConnect.SqlConnector.GetData("SELECT 'Alle' As Bezeichnung, -1 As Nr UNION ALL " & _
                                                            "SELECT 'Keine' As Bezeichnung, 0 As Nr UNION ALL " & _
                                                            "SELECT KD_MakrosKopf.Bezeichnung, KD_MakrosKopf.MakroID AS Nr FROM KD_MakrosKopf")
        Me.cmbAusstattung.DisplayMember = "Bezeichnung"
        Me.cmbAusstattung.ValueMember = "Nr"
        ' Preselects the "Alle" row (-1), so a filter read without user input covers all
        ' equipment.
        Me.cmbAusstattung.SelectedValue = -1
        Me.cmbFälligBezeichnungen.DataSource = AdrConnect.SqlConnector.GetData("SELECT KD_FälligkeitenArten.Bezeichnung FROM KD_FälligkeitenArten")
        Me.cmbFälligBezeichnungen.DisplayMember = "Bezeichnung"
        Me.cmbFälligBezeichnungen.ValueMember = "Bezeichnung"
        ' Clearing the text leaves no due-date type chosen, so GetFilter leaves FälligBezeichnung
        ' unset.
        Me.cmbFälligBezeichnungen.Text = String.Empty
        'ctlEingFälligDatum
        Me.ctlEingFälligDatum.Text = "Bis Heute"

    End Sub

    Public Function GetFilter() As Allgemein.KDStapelProvider.KDEingrFilter Implements IKDStapelEingrForm.GetFilter

        Dim KDEingrFilter As New Allgemein.KDStapelProvider.KDEingrFilter

        KDEingrFilter.AusstattungsNr = Quatero.Basis.Datentypen.UtilInt.NZ(Me.cmbAusstattung.SelectedValue)
        KDEingrFilter.AusstattungsBezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(Me.cmbAusstattung.Text)

        If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(Me.cmbFälligBezeichnungen.Text) Then
            ' Wraps the text in % wildcards for a substring match, e.g. "Wartung" becomes
            ' "%Wartung%".
            KDEingrFilter.FälligBezeichnung = "%" & Me.cmbFälligBezeichnungen.Text & "%"
        End If
        KDEingrFilter.FälligDatum = Me.ctlEingFälligDatum.GetEingrenzung

        Return KDEingrFilter

    End Function

    Public Sub SetBackColor(ByVal color As System.Drawing.Color, ByVal ErrorColor As System.Drawing.Color) Implements IKDStapelEingrForm.SetBackColor
        Try
            Me.EvrovanFormAutoBackColorEnabled = False
            Me.BackgroundImage = Nothing
            Me.BackColor = color
        Catch ex As ArgumentException
            Me.BackColor = ErrorColor
        End Try
    End Sub

End Class
