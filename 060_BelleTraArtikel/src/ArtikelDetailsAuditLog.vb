' Shows the audit history of one article's changes in a grid. The main form calls ShowArtikel with
' an article. Pending changes for that same article are first handed back to the main form, and
' then its Artikel_AuditLog rows are loaded and bound through a BindingSource and its navigator.
' The previous and next buttons move the main form's article tree, so the main form must be set
' for them to act.
Imports Quatero.Basis.Datenbank
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis

Public Class ArtikelDetailsAuditLog
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm

    Private m_Artikel As Artikel
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    Private m_MainForm As ArtikelMain

    Private m_SqlRe As SqlConnectResult
    Private m_SQLMwst As DataTable

    Public Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)
        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent
        EvrovanFormTabWithEnterExcludeControls.Add(btnNext)

        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub
    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        Dim SQL As String = ""
        ' Changes are passed back only when a previous article exists, the main form is editing or
        ' creating, and the incoming article has the same ident as the current one.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
            'Änderungen speichern!
            If nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
                SetDataChangesToMain()
            End If
        End If
        ' When no article is passed, the query reuses the current one, so m_Artikel must already
        ' be set in that case.
        If nArtikel IsNot Nothing Then
            ' The sort is ascending by ID first, so Zeit DESC only orders rows that share an ID.
            SQL = String.Format(
                            "SELECT ID,[Zeit],[Matchcode_Alt],[Matchcode_Neu],[Matchcode_Blockieren_alt],[Matchcode_Blockieren_neu],[VK_alt],[VK_neu],[VK_Blockieren_alt],[VK_Blockieren_neu],[Warengruppe_alt],[Warengruppe_Neu],[Warengruppe_Blockieren_alt],[Warengruppe_Blockieren_neu],[Verlag_Alt],[Verlag_neu],[Verlag_Blockieren_alt],[Verlag_Blockieren_neu] FROM Artikel_AuditLog " &
                            "WHERE Artikelident={0}" &
                            " ORDER BY ID, Zeit DESC" _
                            , nArtikel.ArtikelIdent
                            )
        Else
            SQL = String.Format(
                            "SELECT ID,[Zeit],[Matchcode_Alt],[Matchcode_Neu],[Matchcode_Blockieren_alt],[Matchcode_Blockieren_neu],[VK_alt],[VK_neu],[VK_Blockieren_alt],[VK_Blockieren_neu],[Warengruppe_alt],[Warengruppe_Neu],[Warengruppe_Blockieren_alt],[Warengruppe_Blockieren_neu],[Verlag_Alt],[Verlag_neu],[Verlag_Blockieren_alt],[Verlag_Blockieren_neu] FROM Artikel_AuditLog " &
                            "WHERE Artikelident={0}" &
                            " ORDER BY ID, Zeit DESC" _
                            , m_Artikel.ArtikelIdent
                            )
        End If


        m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(SQL)

        ' The current article is swapped only after the query is built, so a call without an
        ' article keeps showing the same one.
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If
        m_Artikel.Nachlesen(False)

        ' When the query yields no result, the grid keeps its earlier rows.
        If m_SqlRe IsNot Nothing Then

            ' The grid is unbound before the new BindingSource is assigned, so the columns are
            ' generated again from the new table.
            grdAuditLog.DataSource = Nothing
            bsAuditLog.DataSource = m_SqlRe.DataTable
            bNavAuditLog.BindingSource = bsAuditLog
            grdAuditLog.AutoGenerateColumns = True
            grdAuditLog.DataSource = bsAuditLog
        End If
    End Sub
    ''' <summary>
    ''' Gives the main form the article object this form holds.
    ''' </summary>
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain

        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Navigation does nothing unless both the main form and its tree are present.
        If m_MainForm IsNot Nothing Then
            If m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.SelectPrevNote()
            End If
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing Then
            If m_MainForm.ArtikelBaum IsNot Nothing Then
                m_MainForm.ArtikelBaum.SelectNextNote()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancelling leaves this form as it is.
    ''' </summary>
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel


    End Sub
    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe
End Class
