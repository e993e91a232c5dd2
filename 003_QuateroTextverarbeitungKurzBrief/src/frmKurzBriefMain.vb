Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein

''' <summary>
''' The short-letter window: the saved letters (of one address, when it is opened for one; the
''' search box filters them by subject) and the recipients of the chosen letter, beside the letter
''' form frmKurzBrief, whose letter and recipient records it holds in BS_Brief and BS_User.
''' </summary>
Public Class frmKurzBriefMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    Public BS_Brief As New BindingSource
    Public BS_User As New BindingSource
    Public WithEvents GridBriefe As New EvrovanDataGridView
    Friend WithEvents EvrovanDataGridViewKurzBrief As New EvrovanDataGridView
    Friend WithEvents txtBriefSuche As New EvrovanTextBox
    Friend WithEvents cmdNeu As New EvrovanButton
    Private ReadOnly SubFormHolderBrief As New SubFormHolder
    Public ReadOnly KurzBrief As frmKurzBrief
    Public typ As KurzBriefTyp
    ''' <summary>Set when the next save is to reload the letter list.</summary>
    Public nachspeichernakt As Boolean
    Private ReadOnly m_AdrNummer As Integer
    Private ReadOnly m_AdrGruppe As Integer

    Public Sub New(Optional ByVal AdrNummer As Integer = 0, Optional ByVal AdrGruppe As Integer = Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
        MyBase.New()
        m_AdrNummer = AdrNummer
        m_AdrGruppe = AdrGruppe
        Text = "Kurzbrief"
        ClientSize = New Size(1230, 600)
        Dim links As New Panel With {.Dock = DockStyle.Left, .Width = 300}
        txtBriefSuche.Dock = DockStyle.Top
        For Each g As EvrovanDataGridView In {GridBriefe, EvrovanDataGridViewKurzBrief}
            g.ReadOnly = True
            g.AllowUserToAddRows = False
            g.RowHeadersVisible = False
            g.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Next
        GridBriefe.Dock = DockStyle.Fill
        EvrovanDataGridViewKurzBrief.Dock = DockStyle.Bottom
        EvrovanDataGridViewKurzBrief.Height = 120
        cmdNeu.Text = "Neuer Brief"
        cmdNeu.Dock = DockStyle.Bottom
        links.Controls.Add(GridBriefe)
        links.Controls.Add(txtBriefSuche)
        links.Controls.Add(EvrovanDataGridViewKurzBrief)
        links.Controls.Add(cmdNeu)
        SubFormHolderBrief.Dock = DockStyle.Fill
        Controls.Add(SubFormHolderBrief)
        Controls.Add(links)
        KurzBrief = New frmKurzBrief(Me)
    End Sub

    Private Sub frmKurzBriefMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SubFormHolderBrief.SubForm = KurzBrief
        GridBrief2(KurzBriefTyp.Adressen, "", m_AdrNummer)
        Neu()
    End Sub

    ''' <summary>A new letter, to the address the window was opened for.</summary>
    Private Sub Neu()
        If m_AdrNummer <> 0 Then
            KurzBrief.adrSuchenFormat(m_AdrNummer, m_AdrGruppe, True)
        End If
        UserGridCollapsed = True
    End Sub

    ''' <summary>The recipients' list is hidden while a letter has one recipient only.</summary>
    Public Property UserGridCollapsed As Boolean
        Get
            Return Not EvrovanDataGridViewKurzBrief.Visible
        End Get
        Set(value As Boolean)
            EvrovanDataGridViewKurzBrief.Visible = Not value
        End Set
    End Property

    ''' <summary>The kind of the letter on screen, from the process it is filed under.</summary>
    Public Sub richtigerTyp()
        If KurzBrief.PrN <> "" Then
            typ = KurzBriefTyp.Projekt
        ElseIf KurzBrief.ReN <> "" Then
            typ = KurzBriefTyp.Regie
        ElseIf KurzBrief.BeN <> "" Then
            typ = KurzBriefTyp.Bestellwesen
        Else
            typ = KurzBriefTyp.Adressen
        End If
    End Sub

    ''' <summary>
    ''' Lists the letters of the process VorgangsNr of the kind Typ, or of the address KdNr; all
    ''' letters without either. The newest come first.
    ''' </summary>
    Public Sub GridBrief2(ByVal Typ As KurzBriefTyp, ByVal VorgangsNr As String, ByVal KdNr As Integer)
        Dim cmd As New SqlCommand("SELECT B.BriefID, B.Datum, B.Betreff, U.Name1 FROM KurzBriefBrief AS B LEFT JOIN KurzBriefUser AS U ON U.BriefId = B.BriefID", BriefConnect.SqlConnector.GetSqlCon)
        Select Case Typ
            Case KurzBriefTyp.Projekt : cmd.CommandText &= " WHERE B.ProjektVorgang = @Nr"
            Case KurzBriefTyp.Regie : cmd.CommandText &= " WHERE B.RegieVorgang = @Nr"
            Case KurzBriefTyp.Bestellwesen : cmd.CommandText &= " WHERE B.BestellVorgang = @Nr"
            Case Else
                If KdNr <> 0 Then cmd.CommandText &= " WHERE U.KundenNr = @KundenNr"
        End Select
        cmd.Parameters.AddWithValue("@Nr", VorgangsNr)
        cmd.Parameters.AddWithValue("@KundenNr", KdNr)
        If txtBriefSuche.Text <> "" Then
            cmd.CommandText &= If(cmd.CommandText.Contains(" WHERE "), " AND", " WHERE") & " B.Betreff LIKE @Suche"
            cmd.Parameters.AddWithValue("@Suche", "%" & txtBriefSuche.Text & "%")
        End If
        cmd.CommandText &= " ORDER BY B.BriefID DESC"
        GridBriefe.DataSource = BriefConnect.SqlConnector.GetData(cmd)
    End Sub

    ''' <summary>Lists the letters again with the search text.</summary>
    Public Sub SucheAusfuehren()
        richtigerTyp()
        GridBrief2(typ, Choose(typ + 1, "", KurzBrief.PrN, KurzBrief.ReN, KurzBrief.BeN), m_AdrNummer)
    End Sub

    ''' <summary>Lists the recipients of the letter BriefID.</summary>
    Public Sub SetGridUser(ByVal BriefID As String)
        Dim cmd As New SqlCommand("SELECT ID, KundenNr, KundenGr, Name1, Ort FROM KurzBriefUser WHERE BriefId = @BriefID", BriefConnect.SqlConnector.GetSqlCon)
        cmd.Parameters.AddWithValue("@BriefID", Val(BriefID))
        EvrovanDataGridViewKurzBrief.DataSource = BriefConnect.SqlConnector.GetData(cmd)
    End Sub

    ''' <summary>Selects the letter BriefID in the list.</summary>
    Public Sub ZeileSuchenMakierenBrief(ByVal BriefID As String)
        For Each r As DataGridViewRow In GridBriefe.Rows
            r.Selected = CStr(r.Cells("BriefID").Value) = BriefID
        Next
    End Sub

    Private Sub GridBriefe_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GridBriefe.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim briefID As Integer = CInt(GridBriefe.Rows(e.RowIndex).Cells("BriefID").Value)
        KurzBrief.BriefLaden(briefID)
        SetGridUser(CStr(briefID))
        UserGridCollapsed = EvrovanDataGridViewKurzBrief.RowCount <= 1
    End Sub

    Private Sub EvrovanDataGridViewKurzBrief_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles EvrovanDataGridViewKurzBrief.CellClick
        If e.RowIndex >= 0 Then BS_User.Position = e.RowIndex
    End Sub

    Private Sub txtBriefSuche_TextChanged(sender As Object, e As EventArgs) Handles txtBriefSuche.TextChanged
        SucheAusfuehren()
    End Sub

    Private Sub cmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        KurzBrief.Anlegen()
        Neu()
    End Sub
End Class
