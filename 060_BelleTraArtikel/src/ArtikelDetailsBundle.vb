''' <summary>
''' Edits the bundle rows of one article in a grid bound through bsBundle to an editable SQL result,
''' as one detail view of the main article form. ShowArtikel either reuses the result the main form
''' cached for the article (in edit or create mode) or loads the rows by the article's ident, then
''' sets defaults for new rows and rebinds the grid, navigator and VAT combo. SetDataChangesToMain
''' commits pending edits and hands the result and article back to the main form, which is what lets
''' a later ShowArtikel for the same article keep unsaved changes. Editing a VKAnteil cell writes
''' the sum of all shares into the main form's VK.
''' </summary>
Public Class ArtikelDetailsBundle
    Implements IArtikelDetailForm
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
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

        Dim colLeistungsart As DataGridViewComboBoxColumn = grdBundle.Columns("Leistungsart")
        ' The UNION query yields fixed pairs 0, 1 and 2 with their display texts; the cell stores
        ' the number, so the row default Leistungsart 0 shows the first text.
        colLeistungsart.DataSource = Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT 0 as Value, 'Warenlieferung' as Leistungsart UNION SELECT 1 as Value, 'Dienstleitung' as Leistungsart UNION SELECT 2 as Value, 'Gutschein' as Leistungsart", False)
        colLeistungsart.DisplayMember = "Leistungsart"
        colLeistungsart.ValueMember = "Value"


    End Sub

    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        Dim SQLCheck As String = ""
        'Wenn wir eine neue Detailsicht anzeigen, dann die Daten speichern.....
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = Belletra.Artikel.ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = Belletra.Artikel.ArtikeluebersichtStatus.Anlegen) AndAlso nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            ' Commits the grid's edits to the main form before reloading, but only when the same
            ' article is shown again in edit or create mode.
            SetDataChangesToMain()
        End If
        ' The check compares against the article shown so far (m_Artikel), before m_Artikel is
        ' replaced by nArtikel, so m_Artikel must already be set here.
        If m_MainForm.ArtikelCurrentArtikel IsNot Nothing AndAlso m_MainForm.ArtikelSQLReBundle IsNot Nothing AndAlso m_MainForm.ArtikelCurrentArtikel.ArtikelIdent = m_Artikel.ArtikelIdent AndAlso (m_MainForm.AnsichtStatus = Belletra.Artikel.ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = Belletra.Artikel.ArtikeluebersichtStatus.Anlegen) Then
            m_SqlRe = m_MainForm.ArtikelSQLReBundle
        Else
            If nArtikel IsNot Nothing Then
                SQLCheck = "SELECT Artikel_Bundle.* FROM Artikel_Bundle WHERE Artikel_Bundle.KopfArtikelident=" & nArtikel.ArtikelIdent
            Else
                ' With no new article given, the rows of the current article are reloaded.
                SQLCheck = "SELECT Artikel_Bundle.* FROM Artikel_Bundle WHERE Artikel_Bundle.KopfArtikelident=" & m_Artikel.ArtikelIdent
            End If
            m_SqlRe = Allgemein.ArtikelConnect.SqlConnector.GetDataEdit(SQLCheck)
        End If

        'hier nun die Load-Daten SUB fahren un Allles laden

        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If
        m_Artikel.Nachlesen(False)
        If m_SqlRe IsNot Nothing Then
            ' These defaults fill rows created by AddNew; an ISBN X gives an EAN default of "X-",
            ' and Mwst 2 is an ID from MWST_Sätze, the combo's ValueMember.
            m_SqlRe.DataTable.Columns("KopfArtikelident").DefaultValue = m_Artikel.ArtikelIdent
            m_SqlRe.DataTable.Columns("EAN").DefaultValue = m_Artikel.ISBN & "-"
            m_SqlRe.DataTable.Columns("VK").DefaultValue = 0
            m_SqlRe.DataTable.Columns("Bezeichnung").DefaultValue = "Anteil Digital"
            m_SqlRe.DataTable.Columns("Leistungsart").DefaultValue = 0
            m_SqlRe.DataTable.Columns("Mwst").DefaultValue = 2
            ' New rows get negative-stepping InternalIdent values starting at the seed; with 3
            ' loaded rows the seed comes from getBundleInternalIdent(4), and each further new row
            ' counts one down from it.
            m_SqlRe.DataTable.Columns("InternalIdent").AutoIncrement = True
            m_SqlRe.DataTable.Columns("InternalIdent").AutoIncrementStep = -1
            m_SqlRe.DataTable.Columns("InternalIdent").AutoIncrementSeed = m_Artikel.getBundleInternalIdent(m_SqlRe.DataTable.Rows.Count + 1)
            ' Both sources are cleared before rebinding so the grid drops the previous table;
            ' AutoGenerateColumns stays off so the designer columns, including both combo columns,
            ' are kept.
            grdBundle.DataSource = Nothing
            bsBundle.DataSource = Nothing
            bsBundle.DataSource = m_SqlRe.DataTable
            bNavBundle.BindingSource = bsBundle
            grdBundle.AutoGenerateColumns = False
            grdBundle.DataSource = bsBundle
            Dim colMwst As DataGridViewComboBoxColumn = grdBundle.Columns("Mwst")
            colMwst.DataSource = Nothing
            ' The VAT table is read once and kept for the form's lifetime; ROUND(MwSt*100,0) shows
            ' a rate of 0.19 as 19.
            If m_SQLMwst Is Nothing Then
                m_SQLMwst = Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT ID, ROUND((MwSt*100),0) AS MwSt FROM MWST_Sätze", False)
            End If
            colMwst.DataSource = m_SQLMwst
            colMwst.ValueMember = "ID"
            colMwst.DisplayMember = "MwSt"
        End If
    End Sub
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' EndEdit pushes a cell still being edited into the DataTable before it is handed over.
        bsBundle.EndEdit()
        If m_SqlRe IsNot Nothing Then
            m_SqlRe.DataTable = bsBundle.DataSource
            m_MainForm.ArtikelSQLReBundle = m_SqlRe
        End If
        ' The article is handed back even when no result was loaded.
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub


    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            ' Navigation is delegated to the main form's tree, which selects the neighbouring
            ' node.
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel

    End Sub

    Public Property SqlRe As Quatero.Basis.Datenbank.SqlConnectResult Implements IArtikelDetailForm.SqlRe


    Private Sub gbSchlagworte_EnabledChanged(sender As Object, e As EventArgs) Handles gbBundle.EnabledChanged

    End Sub

    Protected Sub setDeleteItemsEnabled()
        ' Delete stays disabled while the binding source has no rows.
        If bsBundle.Count <= 0 Then
            BindingNavigatorDeleteItem.Enabled = False
        Else
            BindingNavigatorDeleteItem.Enabled = True
        End If
    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        ' Mirrors the enabled state of btnEnabledStatus onto the navigator and the background of
        ' the KopfArtikelident column.
        If btnEnabledStatus.Enabled = True Then
            grdBundle.Columns("KopfArtikelident").DefaultCellStyle.BackColor = Color.White
        Else
            grdBundle.Columns("KopfArtikelident").DefaultCellStyle.BackColor = Color.LightGray
        End If
        bNavBundle.Enabled = btnEnabledStatus.Enabled
    End Sub
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub
    Private Sub Löschen()
        ' The current row is removed only when the dialog returns EvrovanYes; the delete button
        ' state is then recomputed.
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", CType(21114, Quatero.Basis.Forms.EvrovanMsgBoxStyle), "Löschen", "Nicht löschen", "ArtikelDetailsBundle", "Löschen", "Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            bsBundle.RemoveCurrent()
            setDeleteItemsEnabled()
        End If
    End Sub

    Private Sub cmd_AddEntry_Click(sender As Object, e As EventArgs) Handles cmd_AddEntry.Click
        ' The new row receives the column defaults set in ShowArtikel.
        bsBundle.AddNew()
    End Sub

    ''' <summary>
    ''' An attached handler, even an empty one, stops the DataGridView from showing its default
    ''' error dialog.
    ''' </summary>
    Private Sub grdBundle_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdBundle.DataError

    End Sub

    Private Sub grdBundle_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdBundle.CellEndEdit
        ' Only edits in the VKAnteil column trigger the total; all grid rows are summed, e.g.
        ' shares 10 and 5.5 write 15.5 into VK of the first row of the main form's article source.
        If e.ColumnIndex = grdBundle.Rows(e.RowIndex).Cells("VKAnteil").ColumnIndex Then
            Dim gesamt As Double = 0
            For i As Integer = 0 To grdBundle.Rows.Count - 1
                gesamt += grdBundle.Rows(i).Cells("VKAnteil").Value
            Next
            m_MainForm.bsArt.DataSource.Rows(0).Item("VK") = gesamt
            Belletra.Basis.clsPushNotification.showPushInfo("Bundle-Gesamtpreis wurde in den VK übertragen", 10)
        End If
    End Sub
End Class
