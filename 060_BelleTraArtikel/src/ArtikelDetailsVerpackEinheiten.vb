' Shows and edits the packaging units linked to one article in a grid, with a combo column for
' choosing the supplier. ShowArtikel first pushes pending edits back to the main form when the
' same article is shown again in edit or create mode. It then either reuses the result the main
' form holds or queries the database. SetDataChangesToMain commits the grid edits and hands the
' table and the current article to the main form, which is the state these detail views share. The
' arrow buttons move the selection in the main form's tree, and the delete item removes a row only
' after confirmation.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports BelleTra.Artikel.Allgemein

Public Class ArtikelDetailsVerpackEinheiten
    Inherits EvrovanForm
    Implements IArtikelDetailForm

#Region "Declares"
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain

    Dim m_SqlRe As SqlConnectResult
    Private m_SQLLieferantNr As DataTable
#End Region

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        EvrovanFormAutoBackColorEnabled = False

        EvrovanFormControlsEnabledSetzen = True
        ' The navigation buttons are registered in the base form's exclusion list for automatic
        ' enabling, so they are left out of that switching.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)

        EvrovanFormMouseDownEnabled = True

        MyBase.BackColor = Color.Transparent

        EvrovanFormTabWithEnterExcludeControls.Add(btnNext)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Artikel = nArtikel
        m_MainForm = nMainForm
    End Sub
    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' Edits are saved to the main form only when the same article is shown again in edit or
        ' create mode, so re-showing it does not lose rows that have not been saved.
        If Not m_Artikel Is Nothing AndAlso Not nArtikel Is Nothing AndAlso (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            SetDataChangesToMain()
        End If

        If Not nArtikel Is Nothing Then
            m_Artikel = nArtikel
        End If

        ' The database is queried again when the main form has no cached article or result, when
        ' the cache belongs to another article ident, or when the view is in neither edit nor
        ' create mode. For example, in edit mode with cached ident 5, showing ident 5 reuses the
        ' cache, while showing ident 7 queries again.
        If Not (Not m_MainForm.ArtikelCurrentArtikel Is Nothing AndAlso Not m_MainForm.ArtikelSQLReVerpackEinh Is Nothing AndAlso m_MainForm.ArtikelCurrentArtikel.ArtikelIdent = m_Artikel.ArtikelIdent) OrElse (m_MainForm.AnsichtStatus <> ArtikeluebersichtStatus.Bearbeiten AndAlso Not m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
            Dim strSel = "SELECT a.Artikelident, a.ISBN, v.VerpackEinh, v.EinheitText, v.LieferantNr FROM Artikel_VerpackEinh_Artikel as v inner join Artikel a on v.Artikelident_Verpack = a.Artikelident WHERE Artikelident_Basis = " & m_Artikel.ArtikelIdent
            m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(strSel)
        Else
            m_SqlRe = m_MainForm.ArtikelSQLReVerpackEinh
        End If

        If Not m_SqlRe Is Nothing Then
            ' New rows added through the navigator start with the shown article's ident.
            m_SqlRe.DataTable.Columns("Artikelident").DefaultValue = m_Artikel.ArtikelIdent
            ' Grid and binding source are detached first, so the combo column is configured before
            ' the new table is bound again.
            grdVerpackEinheiten.DataSource = Nothing
            bsVerpackEinheiten.DataSource = Nothing
            bsVerpackEinheiten.DataSource = m_SqlRe.DataTable
            bNavVerpackEinheiten.BindingSource = bsVerpackEinheiten
            grdVerpackEinheiten.AutoGenerateColumns = False
            With CType(grdVerpackEinheiten.Columns("LieferantNr"), DataGridViewComboBoxColumn)
                ' The supplier list is loaded once per form instance and reused on every later
                ' ShowArtikel call.
                If m_SQLLieferantNr Is Nothing Then
                    m_SQLLieferantNr = ArtikelConnect.SqlConnector.GetData("SELECT Nummer, SuchName From Adressen WHERE Gruppe = 3 ORDER BY Adressen.SuchName", False)
                End If
                .DataSource = m_SQLLieferantNr
                .ValueMember = "Nummer"
                .DisplayMember = "SuchName"
            End With
            grdVerpackEinheiten.DataSource = bsVerpackEinheiten
        End If

        setDeleteItemsEnabled()
        grdVerpackEinheiten.Enabled = False
    End Sub
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        bsVerpackEinheiten.EndEdit()
        If Not m_SqlRe Is Nothing Then
            ' The table edited through the binding source is stored in the main form, so the next
            ' ShowArtikel for this article can reuse it instead of querying.
            m_SqlRe.DataTable = bsVerpackEinheiten.DataSource
            m_MainForm.ArtikelSQLReVerpackEinh = m_SqlRe
        End If
        ' The current article is set even when there is no result, and the cache check in
        ' ShowArtikel compares against it.
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If Not m_MainForm Is Nothing AndAlso Not m_MainForm.ArtikelBaum Is Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If Not m_MainForm Is Nothing AndAlso Not m_MainForm.ArtikelBaum Is Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub
    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel

    End Sub

#Region "Properties"

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

#End Region

    Private Sub Löschen()
        ' Rows are removed only when the answer is Yes, and No is the default button.
        If EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", EvrovanMsgBoxStyle.PictureInformation Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ArtikelDetailsVerpackEinheiten", "Löschen", "Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            bsVerpackEinheiten.RemoveCurrent()
            setDeleteItemsEnabled()
        End If
    End Sub

    Protected Sub setDeleteItemsEnabled()

        ' The delete item is disabled on an empty list, so RemoveCurrent is not reached with no
        ' current row.
        If bsVerpackEinheiten.Count <= 0 Then
            BindingNavigatorDeleteItem.Enabled = False
        Else
            BindingNavigatorDeleteItem.Enabled = True
        End If


    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        ' The navigator's enabled state follows btnEnabledStatus.
        bNavVerpackEinheiten.Enabled = btnEnabledStatus.Enabled
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub
End Class
