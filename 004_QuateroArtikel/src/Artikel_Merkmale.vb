' Shows every row of Artikel_Merkmale_Kopf in an editable grid, loaded in the constructor and held
' in m_grdDataSQLRe, whose SaveChanges writes the grid's changes back. Adding a row inserts it
' straight through SQL, reloads the whole table and selects the new row. Deleting a row removes it
' from the grid and saves at once. Other edits are saved only when the form closes. BSource links
' the grid and its navigator, and each save first ends pending edits so the last typed value
' reaches the DataTable.
Option Strict On

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms.FormsCore.SharedFunktionen
Imports Quatero.Artikel.Daten

Public Class Artikel_Merkmale
    Inherits Quatero.Basis.Vorgaben.VorgabeForm


    ''' <summary>
    ''' Holds the last load. Its DataTable backs the grid, and its SaveChanges persists the edits.
    ''' </summary>
    Private m_grdDataSQLRe As SqlConnectResult


#Region " Table "

    Private Sub grdMerkmaleSetzen()

        ' Each call replaces the held result with a fresh read of the whole table.
        m_grdDataSQLRe = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT * FROM Artikel_Merkmale_Kopf")

        If Not m_grdDataSQLRe.DataTable Is Nothing Then
            ' Clearing the DataSource first makes the grid rebind to the new table instead of
            ' keeping the old one.
            grdMerkmale.DataSource = Nothing
            BSource.DataSource = m_grdDataSQLRe.DataTable
            grdMerkmale.DataSource = BSource.DataSource
            bNavMerkmale.BindingSource = BSource
            ' The ID column stays in the table for saving but is hidden from the user.
            grdMerkmale.Columns("ID").Visible = False
        End If
    End Sub

    Private Sub GrdEndEdit(ByVal grd As Quatero.Controls.EvrovanDataGridView)
        grd.EndEdit()

        ' Ending the edit on both the grid and the BindingSource commits the current cell and row
        ' into the DataTable.
        BSource.EndEdit()
    End Sub


    Private Sub DatenSpeichern()

        If grdMerkmale.DataSource Is Nothing Then Exit Sub
        If m_grdDataSQLRe Is Nothing Then Exit Sub
        '' gemäss KB328307

        grdMerkmale.EndEdit()
        grdMerkmale.Refresh()

        BSource.DataSource = grdMerkmale.DataSource
        BSource.EndEdit()

        ' The bound table is handed back so that SaveChanges sees the edited rows.
        m_grdDataSQLRe.DataTable = DirectCast(BSource.DataSource, DataTable)

        m_grdDataSQLRe.SaveChanges()

    End Sub

    Private Sub AnlegenDurchführen()

        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikeldaten zu bearbeiten")
            Exit Sub
        End If

        GrdEndEdit(grdMerkmale)

        ' The placeholder name is looked up again after the reload to select the new row for
        ' editing.
        Dim Sql As String = "Insert Into Artikel_Merkmale_Kopf (Bezeichnung) Values ('Neues Merkmal')"

        Artikel_SqlConnector.SqlConnector.RunSql(Sql)


        grdMerkmaleSetzen()
        Dim strSuchen As String = "Neues Merkmal"

        SharedFunktionen.ZeileInGridMarkieren(grdMerkmale, "Bezeichnung", strSuchen)


    End Sub

#End Region

#Region " Buttons Pos Table "


    Private Sub DatenMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenMinus.Click
        Datenlöschen(grdMerkmale, "Artikel_Merkmale_Kopf")
    End Sub

    Private Sub DatenPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenPlus.Click
        AnlegenDurchführen()


        EvrovanMsgBox.Show("Es wurde ein neuer Eintrag in der Tabelle erzeugt. Bitte bearbeiten Sie diesen direkt in der Tabelle", _
                            EvrovanMsgBoxStyle.PictureInformation, "", "", "RabWarPreis", "ErklärungAnlage", "Anlegen")

    End Sub


#End Region

#Region " Löschen "

    Private Sub Datenlöschen(ByVal grd As Quatero.Controls.EvrovanDataGridView, ByVal Tabelle As String)

        Dim iErgebnis As EvrovanMsgBoxResult = _
            EvrovanMsgBox.Show("Eintrag löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "Löschen")

        ' Any answer other than Yes, including closing the dialog, cancels the deletion.
        If iErgebnis <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub

        For Each objRow In grd.SelectedRows
            ' Removing a bound grid row deletes its DataRow, so the SaveChanges call below writes
            ' the deletion.
            grd.Rows.Remove(DirectCast(objRow, DataGridViewRow))
        Next

        grd.EndEdit()

        m_grdDataSQLRe.DataTable = DirectCast(grd.DataSource, DataTable)
        m_grdDataSQLRe.SaveChanges()
    End Sub

#End Region

    Sub New()

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()


        Call grdMerkmaleSetzen()

    End Sub

    Private Sub grdMerkmale_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMerkmale.CurrentCellDirtyStateChanged

    End Sub


    Private Sub Artikel_Merkmale_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the form is the only point where edits other than deletions are saved.
        DatenSpeichern()
    End Sub


    ''' <summary>
    ''' Trims an overlong Bezeichnung to 50 characters before the row is left. For example, 60
    ''' characters become the first 50. An empty cell is left as it is.
    ''' </summary>
    Private Sub grdMerkmale_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdMerkmale.RowValidating
        If grdMerkmale.Rows(e.RowIndex).Cells("Bezeichnung").Value IsNot Nothing AndAlso _
            grdMerkmale.Rows(e.RowIndex).Cells("Bezeichnung").Value.ToString.Length > 50 Then
            grdMerkmale.Rows(e.RowIndex).Cells("Bezeichnung").Value = _
                Basis.Datentypen.UtilString.Left(CStr(grdMerkmale.Rows( _
                                                     e.RowIndex).Cells("Bezeichnung").Value), 50)
        End If
    End Sub

End Class
