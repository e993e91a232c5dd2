Imports System.Data.SqlClient
Imports Quatero.Controls
Imports BelleTra.Adressen.Allgemein

''' <summary>
''' The short-letter window: the saved letters (of one address, when it is opened for one) beside
''' the letter form frmKurzBrief, whose letter and recipient records it holds in BS_Brief and
''' BS_User. Opened for an address, it starts a new letter to that address.
''' </summary>
Public Class frmKurzBriefMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public BS_Brief As New BindingSource
    Public BS_User As New BindingSource
    Friend WithEvents GridBriefe As New EvrovanDataGridView
    Friend WithEvents cmdNeu As New EvrovanButton
    Private ReadOnly SubFormHolderBrief As New SubFormHolder
    Public ReadOnly KurzBrief As frmKurzBrief
    Private ReadOnly m_AdrNummer As Integer
    Private ReadOnly m_AdrGruppe As Integer

    Public Sub New(Optional ByVal AdrNummer As Integer = 0, Optional ByVal AdrGruppe As Integer = AdrGruppe.Kunde)
        MyBase.New()
        m_AdrNummer = AdrNummer
        m_AdrGruppe = AdrGruppe
        Text = "Kurzbrief"
        ClientSize = New Size(1230, 600)
        GridBriefe.Dock = DockStyle.Left
        GridBriefe.Width = 300
        GridBriefe.ReadOnly = True
        GridBriefe.AllowUserToAddRows = False
        GridBriefe.RowHeadersVisible = False
        GridBriefe.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        cmdNeu.Text = "Neuer Brief"
        cmdNeu.Dock = DockStyle.Bottom
        SubFormHolderBrief.Dock = DockStyle.Fill
        Controls.Add(SubFormHolderBrief)
        Controls.Add(GridBriefe)
        Controls.Add(cmdNeu)
        KurzBrief = New frmKurzBrief(Me)
    End Sub

    Private Sub frmKurzBriefMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SubFormHolderBrief.SubForm = KurzBrief
        GridBriefeLaden()
        KurzBrief.Anlegen()
        If m_AdrNummer <> 0 Then KurzBrief.Adr_Suchen(m_AdrNummer, m_AdrGruppe)
    End Sub

    ''' <summary>Lists the saved letters, the newest first; of the address only, if one is given.</summary>
    Public Sub GridBriefeLaden()
        Dim cmd As New SqlCommand("SELECT B.BriefID, B.Datum, B.Betreff, U.Name1 FROM KurzBriefBrief AS B LEFT JOIN KurzBriefUser AS U ON U.BriefId = B.BriefID", BriefConnect.SqlConnector.GetSqlCon)
        If m_AdrNummer <> 0 Then
            cmd.CommandText &= " WHERE U.KundenNr = @KundenNr AND U.KundenGr = @KundenGr"
            cmd.Parameters.AddWithValue("@KundenNr", m_AdrNummer)
            cmd.Parameters.AddWithValue("@KundenGr", m_AdrGruppe)
        End If
        cmd.CommandText &= " ORDER BY B.BriefID DESC"
        GridBriefe.DataSource = BriefConnect.SqlConnector.GetData(cmd)
    End Sub

    Private Sub GridBriefe_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridBriefe.CellClick
        If e.RowIndex >= 0 Then KurzBrief.BriefLaden(CInt(GridBriefe.Rows(e.RowIndex).Cells("BriefID").Value))
    End Sub

    Private Sub cmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        KurzBrief.Anlegen()
        If m_AdrNummer <> 0 Then KurzBrief.Adr_Suchen(m_AdrNummer, m_AdrGruppe)
    End Sub
End Class
