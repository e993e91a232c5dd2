' Backs a warehouse settings form with an editable grid of the Lager table's numbers and names
' sorted by name, a main-warehouse combo box and an inventory date box. The grid loads at
' construction and is saved on closing before SaveVorgabewerte runs. The add button saves the grid
' and reloads it after NeuesLagerAnlegen.
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Registry

Public Class Lager_Vorgaben

#Region "INITs"
    ''' <summary>
    ''' Its DataTable backs the grid, and grdSetzen replaces it, so grdSpeichern must run first or
    ''' pending grid edits are lost.
    ''' </summary>
    Private Sqlre As SqlConnectResult

#End Region

#Region "grdSpeichern"
    Private Sub grdSpeichern()
        If Not grdLagerstamm Is Nothing Then
            If grdLagerstamm.Rows.Count > 0 Then
                ' Commits the cell still being edited into the DataTable so SaveChanges includes
                ' it.
                grdLagerstamm.EndEdit()
                Sqlre.SaveChanges()
            End If
        End If
    End Sub
#End Region

#Region "grdSetzen"
    Private Sub grdSetzen()
        Sqlre = SqlConnector.GetDataEdit("SELECT Nummer, Bezeichnung FROM Lager Order By Bezeichnung")

        grdLagerstamm.DataSource = Sqlre.DataTable
    End Sub
#End Region


#Region "Lager_Vorgaben - Private Sub"
    Public Sub New()
        InitializeComponent()

        Dim FC As New Artikel_FormularControls
        FC.LagerComboSetzen(cbxHauptLager, False)
        grdSetzen()
    End Sub
#End Region

#Region "HändlerDazu_Click"
    Private Sub HändlerDazu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLagerDazu.Click
        Dim FD As New Quatero.Lager.Lager_Satz
        FD.NeuesLagerAnlegen()
        ' Saves pending edits before grdSetzen discards the old result.
        grdSpeichern()
        grdSetzen()
    End Sub
    Private Sub Lager_Vorgaben_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        grdSpeichern()
        SaveVorgabewerte()
    End Sub
#End Region

#Region "tbxInvDatum_TextWurdeGeaendert"
    Private Sub tbxInvDatum_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles tbxInvDatum.TextWurdeGeaendert
        ' An invalid date only warns and refocuses; the text itself is kept.
        If IsDate(tbxInvDatum.Text) = False Then
            EvrovanMsgBox.Show("Bitte geben Sie ein gültiges Datum ein", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxInvDatum.Focus()
        End If
    End Sub
#End Region

    Private Sub Lager_Vorgaben_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
