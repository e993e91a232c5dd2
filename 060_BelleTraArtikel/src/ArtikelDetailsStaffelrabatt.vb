' Shows and edits an article's quantity discount tiers, the rows of Artikel_Staffelrabatte, in a
' grid bound through bsRabattstaffel. ShowArtikel chooses the rows to bind. In Bearbeiten or
' Anlegen mode for the article the main form already holds, it reuses the main form's
' SqlConnectResult; otherwise it reads the rows from the database. SetDataChangesToMain hands the
' edited table and the article back to the main form, which is where ShowArtikel later finds them.
' Cell edits keep AbMenge values distinct and turn whole-number discounts into fractions.
Imports Quatero.Basis.Forms
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Controls

Public Class ArtikelDetailsStaffelrabatt
    Inherits EvrovanForm
    Implements IArtikelDetailForm
    ''' <summary>
    ''' Article whose tiers are shown; ShowArtikel replaces it only when it receives a non-null
    ''' article.
    ''' </summary>
    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    ''' <summary>
    ''' Result whose DataTable backs the grid; in edit modes it can be the very object the main form
    ''' holds.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult
    Public Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)
        Me.InitializeComponent()
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        ' The navigation buttons are put on ControlsDoNotEnabledSetzen, and btnNext on the
        ' Enter-tab exclusion list.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)

        Me.EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent
        EvrovanFormTabWithEnterExcludeControls.Add(Me.btnNext)

        m_Artikel = nArtikel
        m_MainForm = nMainForm

    End Sub
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Both the main form and its tree are checked, so a panel without a tree ignores the
        ' click.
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

    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        Dim Fehler As String = ""
        ' Before rebinding the same article in an edit mode, pending grid edits are pushed to the
        ' main form so the reuse branch below picks them up rather than losing them.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing Then
            If m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen Then
                If nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
                    SetDataChangesToMain()
                End If
            End If
        End If

        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If


        ' The in-memory rows are used only if the main form's current article matches and the mode
        ' is Bearbeiten or Anlegen. For example, viewing article 42 in any other mode runs the
        ' SELECT with Artikelident=42.
        If m_MainForm.ArtikelCurrentArtikel IsNot Nothing AndAlso m_MainForm.ArtikelSQLReStaffelrabatte IsNot Nothing AndAlso m_MainForm.ArtikelCurrentArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            'Kein Insert, Sqlre aus Main bei Bearbeiten oder Anlegen
            If Not (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) Then
                Fehler = "SELECT * FROM Artikel_Staffelrabatte WHERE Artikelident=" & m_Artikel.ArtikelIdent
                m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(Fehler)
            Else
                'Bei "Anlegen" oder "Bearbeiten" aus dem Speicher lesen, nicht aus der DB
                m_SqlRe = m_MainForm.ArtikelSQLReStaffelrabatte
            End If
        Else
            Fehler = "SELECT * FROM Artikel_Staffelrabatte WHERE Artikelident=" & m_Artikel.ArtikelIdent
            m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(Fehler)
        End If
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If

        m_Artikel.Nachlesen(False)

        If m_SqlRe IsNot Nothing Then
            ' Defaults apply to rows created by AddNew: the current article ident, AbMenge 1,
            ' Rabatt 0 and RundungAuf 2.
            m_SqlRe.DataTable.Columns("Artikelident").DefaultValue = m_Artikel.ArtikelIdent
            m_SqlRe.DataTable.Columns("AbMenge").DefaultValue = 1
            m_SqlRe.DataTable.Columns("Rabatt").DefaultValue = 0
            m_SqlRe.DataTable.Columns("RundungAuf").DefaultValue = 2

            ' Both data sources are cleared before the new table is assigned, so the grid drops
            ' its binding to the previous table.
            grdRabattStaffel.DataSource = Nothing
            bsRabattstaffel.DataSource = Nothing
            bsRabattstaffel.DataSource = m_SqlRe.DataTable

            bNavRabattstaffel.BindingSource = bsRabattstaffel

            ' With generation off, the grid shows only its designer columns, matched by
            ' DataPropertyName.
            grdRabattStaffel.AutoGenerateColumns = False
            grdRabattStaffel.DataSource = bsRabattstaffel

        End If

    End Sub
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' EndEdit commits the row being edited into the DataTable before it is passed on.
        bsRabattstaffel.EndEdit()
        If m_SqlRe IsNot Nothing Then
            m_SqlRe.DataTable = CType(bsRabattstaffel.DataSource, DataTable)
            m_MainForm.ArtikelSQLReStaffelrabatte = m_SqlRe
        End If
        m_MainForm.ArtikelCurrentArtikel = m_Artikel

    End Sub

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel

    End Sub

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

    Protected Sub setDeleteItemsEnabled()
        ' Delete is enabled only while at least one tier row is bound.
        If bsRabattstaffel.Count > 0 Then
            BindingNavigatorDeleteItem.Enabled = True
        Else
            BindingNavigatorDeleteItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The enabled state of btnEnabledStatus is mirrored onto the Artikelident column colour and
    ''' the navigator.
    ''' </summary>
    Private Sub btnEnabledStatus_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnabledStatus.EnabledChanged
        If btnEnabledStatus.Enabled Then 'Enabled

            grdRabattStaffel.Columns("Artikelident").DefaultCellStyle.BackColor = Color.White

        Else 'Disabled

            grdRabattStaffel.Columns("Artikelident").DefaultCellStyle.BackColor = Color.LightGray

        End If

        bNavRabattstaffel.Enabled = btnEnabledStatus.Enabled
    End Sub
    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub
    Private Sub Löschen()
        Dim Antw As EvrovanMsgBoxResult

        ' The row is removed only when the user answers EvrovanYes; any other answer leaves the
        ' data untouched.
        Antw = EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", EvrovanMsgBoxStyle.DialogLoeschen, "Löschen", "Nicht löschen", "ArtikelDetailsPreisgrupen", "Löschen", "Frage")

        If Antw = EvrovanMsgBoxResult.EvrovanYes Then

            bsRabattstaffel.RemoveCurrent()
            setDeleteItemsEnabled()

        End If
    End Sub

    Private Sub cmd_AddEntry_Click(sender As Object, e As EventArgs) Handles cmd_AddEntry.Click
        ' The new row receives the column defaults set in ShowArtikel.
        bsRabattstaffel.AddNew()
    End Sub
    Private Sub grdRabattStaffel_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdRabattStaffel.CellEndEdit
        If grdRabattStaffel.Columns(e.ColumnIndex).Name = "AbMenge" Then
            ' Each other row is compared with the edited AbMenge; a duplicate resets the edited
            ' cell to 0. For example, with rows 5 and 10, typing 5 into the second row shows the
            ' message and stores 0.
            For i = 0 To grdRabattStaffel.Rows.Count - 1
                If grdRabattStaffel.Rows(i).Cells(e.ColumnIndex).Value = grdRabattStaffel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value And i <> e.RowIndex Then
                    EvrovanMsgBox.Show("Diese Menge wurde für diesen Artikel schon eingegeben. Menge wird auf 0 gesetzt", EvrovanMsgBoxStyle.ButtonOKOnly)
                    grdRabattStaffel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
                End If
            Next
        Else
            'Wenn Rabatt >1 durch 100 dividieren, denn Eingabe durch User z.B. 10, in Datenbank 0,1
            If grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value > 1 Then
                ' This runs after any edit outside AbMenge. A Rabatt of 10 becomes 0.1, while 0.5
                ' or exactly 1 stays as it is.
                grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value = grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value / 100
            End If

        End If
    End Sub
End Class
