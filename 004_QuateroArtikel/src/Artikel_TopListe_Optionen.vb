' This window mirrors option choices into an owning top-list form and edits a grid of evaluation
' characteristics. Checkbox and text changes are copied into the matching controls on the owning
' form, and the start button runs that form's Start_TopListe. The grid is set up by helper calls
' at construction. Rows get the value of Artikel_GlobalVar.GetProgId when entered, validated or
' edited. Changes are saved through sqlRe_Merkmale when rows are removed or the window closes.
' Deleting all characteristics runs a table-wide DELETE and then closes the window, which runs the
' closing save.
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Suchen
Imports Quatero.Controls

Public Class Artikel_TopListe_Optionen
    ''' <summary>
    ''' Owning form whose controls receive every mirrored value; the constructor sets it before
    ''' Init, so the handlers below rely on it not being Nothing.
    ''' </summary>
    Private m_frmTop As Artikel_TopListe
    ''' <summary>
    ''' Result object used to save the grid's table; MerkmaleDatenSpeichern exits early while it is
    ''' Nothing.
    ''' </summary>
    Private sqlRe_Merkmale As SqlConnectResult

    ''' <summary>
    ''' Prepares the characteristics grid's combo column first and then binds the grid with its
    ''' binding source and navigator; it needs the controls created by InitializeComponent.
    ''' </summary>
    Private Sub Init()
        Dim cnt As New Artikel_FormularControls
        cnt.grdMerkmaleCmbSetzen(grdMerkmale, "colMerkmale_Bezeichnung")
        grdMerkmaleSetzen()
    End Sub

    Public Sub New(ByVal frmTop As Artikel_TopListe)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_frmTop = frmTop
        ' Runs after m_frmTop is assigned and after InitializeComponent, so the grid controls
        ' exist before they are configured.
        Init()
    End Sub


    Private Sub chkNachLand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNachLand.CheckedChanged
        m_frmTop.chkNachLand.Checked = chkNachLand.Checked
    End Sub

    Private Sub chkNachGewicht_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNachGewicht.CheckedChanged
        m_frmTop.chkNachGewicht.Checked = chkNachGewicht.Checked
    End Sub

    Private Sub btnStartTopListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartTopListe.Click
        m_frmTop.Start_TopListe()
    End Sub

    Private Sub tbxeCI_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxeCI.TextDurchEingabeGeaendert
        m_frmTop.tbxeCI.Text = tbxeCI.Text
    End Sub

    Private Sub tbxPraefUrsprung_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxPraefUrsprung.TextDurchEingabeGeaendert
        m_frmTop.tbxPraefUrsprung.Text = tbxPraefUrsprung.Text
    End Sub

    Private Sub tbxHandelUrsprung_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxHandelUrsprung.TextDurchEingabeGeaendert
        m_frmTop.tbxHandelUrsprung.Text = tbxHandelUrsprung.Text
    End Sub

#Region "Merkmale Auswertung"

    Private Sub grdMerkmaleSetzen()
        Call New Artikel_FormularControls.ArtikelControls().grdMerkmaleAuswertungSetzen(grdMerkmale, sqlRe_Merkmale, BS_Merkmale, bNavMerkmale)

    End Sub

    Private Sub grdMerkmale_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMerkmale.CurrentCellDirtyStateChanged
        Dim iZeile As Integer
        Dim bGeändert As Boolean = False
        iZeile = NZ(grdMerkmale.CurrentRow.Index, 0)


        ' Each pending edit in the current row overwrites that row's ProgID, not only an empty
        ' one.
        grdMerkmale.Rows(grdMerkmale.CurrentRow.Index).Cells("colMerkmale_ProgID").Value = Artikel_GlobalVar.GetProgId
    End Sub

    ''' <summary>
    ''' Commits the open grid edit, then the binding source, then hands the bound DataTable to
    ''' sqlRe_Merkmale and saves it. With ProgIDPrüfen set, every row's ProgID is overwritten before
    ''' saving.
    ''' </summary>
    Private Sub MerkmaleDatenSpeichern(Optional ByVal ProgIDPrüfen As Boolean = False)
        If grdMerkmale.DataSource Is Nothing OrElse sqlRe_Merkmale Is Nothing Then Exit Sub

        grdMerkmale.EndEdit()
        BS_Merkmale.DataSource = grdMerkmale.DataSource
        BS_Merkmale.EndEdit()
        sqlRe_Merkmale.DataTable = CType(BS_Merkmale.DataSource, DataTable)

        If ProgIDPrüfen Then
            For Each row As DataRow In sqlRe_Merkmale.DataTable.Rows
                row("ProgID") = Artikel_GlobalVar.GetProgId()
            Next
        End If
        sqlRe_Merkmale.SaveChanges()
    End Sub

    Private Sub MerkmaleLöschen(Optional ByVal Alle As Boolean = False)
        Dim oRow As Object

        If Not Alle Then
            ' Only the selected rows are removed from the grid; the save that follows pushes those
            ' removals through sqlRe_Merkmale.
            For Each oRow In grdMerkmale.SelectedRows
                grdMerkmale.Rows.Remove(CType(oRow, DataGridViewRow))
            Next
            MerkmaleDatenSpeichern()
        Else
            ' Alle Löschen, wurde mit einer Abfrage bestätigt
            If EvrovanMsgBox.Show("Alle Merkmale löschen", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Löschen", "Abbrechen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                grdMerkmale.EndEdit()
                ' The statement has no condition, so it clears the whole table in the database,
                ' not just the rows shown in the grid. Closing then triggers FormClosing, which
                ' saves the grid again.
                Artikel_GlobalVar.SqlConnector.RunSql("DELETE FROM Artikel_Merkmale_Für_Auswertung")

                Me.Close()
            End If
        End If


    End Sub
    Private Sub DatenMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenMinus.Click
        MerkmaleLöschen(False)
    End Sub

#End Region


    Private Sub Artikel_TopListe_Optionen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close saves with ProgID stamping, whichever way the window is closed.
        MerkmaleDatenSpeichern(True)
    End Sub

    Private Sub grdMerkmale_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMerkmale.RowEnter
        ' Entering a row with an empty ProgID fills it in; RowValidating applies the same rule
        ' when the row is left.
        If IsStringLeer(grdMerkmale.Rows(e.RowIndex).Cells("colMerkmale_ProgID").Value) Then
            'Keine ProgID dann aktualisieren
            grdMerkmale.Rows(e.RowIndex).Cells("colMerkmale_ProgID").Value = Artikel_GlobalVar.GetProgId()
        End If
    End Sub

    Private Sub grdMerkmale_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMerkmale.RowValidated
    End Sub

    Private Sub grdMerkmale_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdMerkmale.RowValidating
        If IsStringLeer(grdMerkmale.Rows(e.RowIndex).Cells("colMerkmale_ProgID").Value) Then
            'Keine ProgID dann aktualisieren
            grdMerkmale.Rows(e.RowIndex).Cells("colMerkmale_ProgID").Value = Artikel_GlobalVar.GetProgId()
        End If
    End Sub

    Private Sub btnAlleMerkmaleLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlleMerkmaleLöschen.Click
        ' Passing True takes the confirmed delete-all path instead of removing only the selected
        ' rows.
        MerkmaleLöschen(True)

    End Sub
End Class
