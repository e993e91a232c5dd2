' Shows and edits an article's prices in other currencies in a grid bound to bsWaehrung.
' ShowArtikel either loads the article's rows from Artikel_PreiseFremdWährung or reuses the result
' cached on the main form during editing or creating. SetDataChangesToMain writes pending grid
' edits back into that cache. The main form's view status, current article and cached result are
' shared state that decides between reload and reuse. The previous and next buttons move the
' selection in the main form's article tree.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Belletra.Artikel.Allgemein
Public Class ArtikelDetailsSonstWaehrung
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    Private m_SqlRe As SqlConnectResult
    ''' <summary>
    ''' Distinct currency codes for the WKZ combo column, loaded on the first ShowArtikel that has
    ''' data and reused afterwards.
    ''' </summary>
    Private m_SQLWKZ As DataTable

#Region "Allgemein"

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        EvrovanFormAutoBackColorEnabled = False

        EvrovanFormControlsEnabledSetzen = True
        ' The navigation buttons are registered as exceptions to the form's automatic enabled
        ' handling.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)

        EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent

        EvrovanFormTabWithEnterExcludeControls.Add(Me.btnNext)

        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub


    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        Dim sSQL As String = ""


        ' When the same article is shown again while editing or creating, grid edits are first
        ' pushed to the main form, so the reuse branch below finds them in the cache.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten _
            OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            SetDataChangesToMain()
        End If

        'Daten holen
        If m_MainForm.ArtikelCurrentArtikel Is Nothing OrElse m_MainForm.ArtikelSQLReSonstWährung Is Nothing OrElse m_MainForm.ArtikelCurrentArtikel.ArtikelIdent <> m_Artikel.ArtikelIdent _
            OrElse m_MainForm.AnsichtStatus <> ArtikeluebersichtStatus.Bearbeiten AndAlso m_MainForm.AnsichtStatus <> ArtikeluebersichtStatus.Anlegen Then
            ' Reload when nothing is cached, when the cache belongs to another article, or when
            ' the status is neither Bearbeiten nor Anlegen. AndAlso binds tighter than OrElse, so
            ' the last two tests form one clause. Example: status Bearbeiten with a cached result
            ' for the same ident leads to reuse.
            sSQL = "SELECT * FROM Artikel_PreiseFremdWährung " &
                            "WHERE Artikel_PreiseFremdWährung.ArtikelIdent=" & m_Artikel.ArtikelIdent
            m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(sSQL)
        Else
            m_SqlRe = m_MainForm.ArtikelSQLReSonstWährung
        End If

        ' A Nothing argument keeps the current article, and m_Artikel is only replaced after the
        ' data source has been chosen.
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If

        If m_SqlRe IsNot Nothing Then
            'Standardwerte für neue Einträge setzen 
            m_SqlRe.DataTable.Columns("ArtikelIdent").DefaultValue = m_Artikel.ArtikelIdent
            m_SqlRe.DataTable.Columns("WKZ").DefaultValue = "EUR"
            m_SqlRe.DataTable.Columns("Preis").DefaultValue = 0
            m_SqlRe.DataTable.Columns("NichtÜberschreiben").DefaultValue = 0

            ' Both data sources are cleared before rebinding, so the grid drops its binding to the
            ' previous table.
            grdWährung.DataSource = Nothing
            bsWaehrung.DataSource = Nothing
            bsWaehrung.DataSource = m_SqlRe.DataTable
            bNavWaehrung.BindingSource = bsWaehrung
            ' Only the columns defined in the designer are shown.
            grdWährung.AutoGenerateColumns = False

            Dim cmbCol As DataGridViewComboBoxColumn = grdWährung.Columns("WKZ")
            If m_SQLWKZ Is Nothing Then
                m_SQLWKZ = ArtikelConnect.SqlConnector.GetData("SELECT DISTINCT Umrechnungskurse_SQL.WKZ " &
                        "FROM Umrechnungskurse_SQL", False)
            End If
            cmbCol.DataSource = m_SQLWKZ
            cmbCol.ValueMember = "WKZ"
            cmbCol.DisplayMember = "WKZ"
            cmbCol = Nothing

            grdWährung.DataSource = bsWaehrung
            ' The first row is selected only when the table has rows.
            If m_SqlRe.DataTable IsNot Nothing AndAlso m_SqlRe.DataTable.Rows.Count > 0 Then
                grdWährung.Rows(0).Selected = True
            Else
            End If
        End If
    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' EndEdit commits an open cell edit before the table is handed to the main form.
        bsWaehrung.EndEdit()
        If m_SqlRe IsNot Nothing Then
            m_SqlRe.DataTable = bsWaehrung.DataSource
            m_MainForm.ArtikelSQLReSonstWährung = m_SqlRe
        End If
        ' The current article is set even when no result exists.
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

#End Region

#Region "Buttons Links / Rechts"

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

#End Region

#Region "Interface"

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
    End Sub

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

#End Region

    Protected Sub setDeleteItemsEnabled()
        ' The delete button stays disabled while the binding source has no rows.
        If bsWaehrung.Count <= 0 Then
            BindingNavigatorDeleteItem.Enabled = False
        Else
            BindingNavigatorDeleteItem.Enabled = True
        End If
    End Sub


    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        ' The first column is shaded gray and the navigator is disabled whenever btnEnabledStatus
        ' is disabled.
        If btnEnabledStatus.Enabled Then
            grdWährung.Columns(0).DefaultCellStyle.BackColor = Color.White
        Else
            grdWährung.Columns(0).DefaultCellStyle.BackColor = Color.LightGray
        End If

        bNavWaehrung.Enabled = btnEnabledStatus.Enabled
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub

    Private Sub Löschen()
        Dim Tmp As EvrovanMsgBoxResult
        Tmp = EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?",
                                 EvrovanMsgBoxStyle.PictureInformation _
                                 Or EvrovanMsgBoxStyle.ButtonYesNo _
                                 Or EvrovanMsgBoxStyle.DefaultButtonNo,
                                 "Löschen", "Nicht löschen", "ArtikelDetailsSonstWaehrung", "Löschen", "Frage")
        ' Only a Yes answer removes the current row and then updates the delete button.
        If Tmp = EvrovanMsgBoxResult.EvrovanYes Then
            bsWaehrung.RemoveCurrent()
            setDeleteItemsEnabled()
        End If
    End Sub


End Class
