' Maintains three account tables and assigns accounts to debtor and creditor rows of
' FiBu_Konten_Zuordnung, one side per tab. The constructor loads the assignment grids first, then
' binds each account table to its grid and navigator through a binding source. Switching tabs
' saves the side just left: opening the account tab saves the assignments, and opening the
' assignment tab saves the account tables and rebuilds the combo lists so new accounts can be
' picked. On close, both sides are saved only when VorgabeFormSaveValues is set.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class FiBuKontenZuordnung

    ''' <summary>
    ''' Each result holds an editable DataTable whose SaveChanges writes grid edits back; all five
    ''' are filled during construction, and every save path relies on that.
    ''' </summary>
    Private SqlRe_FiBuKonten As SqlConnectResult
    Private SqlRe_FiBuKontenDebi As SqlConnectResult
    Private SqlRe_FiBuKontenKredi As SqlConnectResult
    Private SqlRe_DebiKonten As SqlConnectResult
    Private SqlRe_KrediKonten As SqlConnectResult

    Public Sub New()
        InitializeComponent()
        LoadFormular()
    End Sub

    Private Sub FiBuKontenZuordnung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When the flag is false, edits made since the last tab switch are not written.
        If VorgabeFormSaveValues Then
            Call FiBuKontenZuordnung_Speichern()
            ' EndEdit commits the cell still being edited into the DataTable; without it
            ' SaveChanges would miss the last typed value.
            grdFiBuKonten.EndEdit()
            SqlRe_FiBuKonten.SaveChanges()
            grdFiBuKontenDebi.EndEdit()
            SqlRe_FiBuKontenDebi.SaveChanges()
            grdFiBuKontenKredi.EndEdit()
            SqlRe_FiBuKontenKredi.SaveChanges()

        End If
    End Sub

    Private Sub LoadFormular()
        ' Only designer columns appear, so names like ColDebiID below refer to those columns
        ' rather than to SQL column names.
        grdDebiKonten.AutoGenerateColumns = False
        grdKrediKonten.AutoGenerateColumns = False

        ' The assignment grids load before the account grids; both only read the database here.
        ShowDebiKrediKonten()
        ShowFiBuKonten()
    End Sub

    Private Sub ShowFiBuKonten()
        ' Allgemeine FiBu-Konten
        SqlRe_FiBuKonten = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Konto, Bezeichnung FROM FiBu_Konten")
        ' New rows added through the navigator get empty strings instead of DBNull for Konto and
        ' Bezeichnung.
        SqlRe_FiBuKonten.DataTable.Columns("Konto").DefaultValue = ""
        SqlRe_FiBuKonten.DataTable.Columns("Bezeichnung").DefaultValue = ""
        bsFiBuKonten.DataSource = SqlRe_FiBuKonten.DataTable
        grdFiBuKonten.DataSource = bsFiBuKonten
        bNavFibuKonten.BindingSource = bsFiBuKonten
        ' These grids generate their columns, so the column key is the SQL name ID.
        grdFiBuKonten.Columns("ID").Visible = False

        ' Debitoren
        SqlRe_FiBuKontenDebi = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Konto, Bezeichnung FROM Konto")
        SqlRe_FiBuKontenDebi.DataTable.Columns("Konto").DefaultValue = ""
        SqlRe_FiBuKontenDebi.DataTable.Columns("Bezeichnung").DefaultValue = ""
        bsFiBuKontenDebi.DataSource = SqlRe_FiBuKontenDebi.DataTable
        grdFiBuKontenDebi.DataSource = bsFiBuKontenDebi
        bNavFibuKontenDebi.BindingSource = bsFiBuKontenDebi
        grdFiBuKontenDebi.Columns("ID").Visible = False

        ' Kreditoren
        SqlRe_FiBuKontenKredi = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Konto, Bezeichnung FROM Auftrag_Kreditoren_Gegenkonto")
        SqlRe_FiBuKontenKredi.DataTable.Columns("Konto").DefaultValue = ""
        SqlRe_FiBuKontenKredi.DataTable.Columns("Bezeichnung").DefaultValue = ""
        bsFiBuKontenKredi.DataSource = SqlRe_FiBuKontenKredi.DataTable
        grdFiBuKontenKredi.DataSource = bsFiBuKontenKredi
        bNavFiBuKontenKredi.BindingSource = bsFiBuKontenKredi
        grdFiBuKontenKredi.Columns("ID").Visible = False
    End Sub

    Private Sub ShowDebiKrediKonten()
        ' Konto-Komboboxen laden
        Dim DebiKontenTable As DataTable = DbConnect.SqlConnector.GetData("SELECT Konto, Bezeichnung FROM FiBu_Konten UNION ALL SELECT Konto, Bezeichnung FROM Konto")
        Dim KrediKontenTable As DataTable = DbConnect.SqlConnector.GetData("SELECT Konto, Bezeichnung FROM FiBu_Konten UNION ALL SELECT Konto, Bezeichnung FROM Auftrag_Kreditoren_Gegenkonto")
        grdDebiKonten.SetColumnMCComboBox("ColDebiKonto", False, DebiKontenTable, "Konto", 260, {80, 180})
        grdKrediKonten.SetColumnMCComboBox("ColKrediKonto", False, KrediKontenTable, "Konto", 260, {80, 180})

        ' Modul=0 selects the rows shown in the debtor grid, and Modul=1 those in the creditor
        ' grid.
        SqlRe_DebiKonten = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Beschreibung, Konto FROM FiBu_Konten_Zuordnung WHERE Modul=0")
        grdDebiKonten.DataSource = SqlRe_DebiKonten.DataTable
        grdDebiKonten.Columns("ColDebiID").Visible = False
        ' The description is shown locked and greyed, so only the Konto cell is edited in these
        ' rows.
        grdDebiKonten.Columns("ColDebiBeschreibung").ReadOnly = True
        grdDebiKonten.Columns("ColDebiBeschreibung").DefaultCellStyle.BackColor = Color.LightGray

        SqlRe_KrediKonten = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Beschreibung, Konto, MwSt FROM FiBu_Konten_Zuordnung WHERE Modul=1")
        grdKrediKonten.DataSource = SqlRe_KrediKonten.DataTable
        grdKrediKonten.Columns("ColKrediID").Visible = False
        grdKrediKonten.Columns("ColKrediBeschreibung").ReadOnly = True
        grdKrediKonten.Columns("ColKrediBeschreibung").DefaultCellStyle.BackColor = Color.LightGray

        ' The MwSt value is displayed but cannot be changed here.
        grdKrediKonten.Columns("ColUst").ReadOnly = True
        grdKrediKonten.Columns("ColUst").DefaultCellStyle.BackColor = Color.LightGray
    End Sub

    Private Sub TabCtl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCtl.SelectedIndexChanged
        ' Reaching the account tab means the assignment tab was left, so its assignments are
        ' saved.
        If TabCtl.SelectedTab.Equals(TabFiBuKonten_Anlegen) Then
            Call FiBuKontenZuordnung_Speichern()
        ElseIf TabCtl.SelectedTab.Equals(TabFiBuKonten_Zuordnen) Then
            ' Account tables are saved before ShowDebiKrediKonten reads them again; otherwise
            ' unsaved new accounts would be missing from the combos.
            grdFiBuKonten.EndEdit()
            SqlRe_FiBuKonten.SaveChanges()
            grdFiBuKontenDebi.EndEdit()
            SqlRe_FiBuKontenDebi.SaveChanges()
            grdFiBuKontenKredi.EndEdit()
            SqlRe_FiBuKontenKredi.SaveChanges()
            ' Komboboxinhalt neu laden
            Call ShowDebiKrediKonten()
        End If
    End Sub

    Private Sub FiBuKontenZuordnung_Speichern()
        grdDebiKonten.EndEdit()
        grdKrediKonten.EndEdit()
        ' Both tables save after both grids have ended editing.
        SqlRe_DebiKonten.SaveChanges()
        ' The following UPDATE runs after saving and turns NULL Konto values, such as cleared
        ' combo cells, into empty strings across both modules.
        SqlRe_KrediKonten.SaveChanges()

        ' Zuordnung ''leeren''
        DbConnect.SqlConnector.RunSql("UPDATE FiBu_Konten_Zuordnung SET Konto='' WHERE Konto IS NULL")
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        ' Confirming only removes the row from the binding source, which marks it deleted in the
        ' DataTable; the database row goes at the next SaveChanges on tab switch or close. The
        ' Count check avoids RemoveCurrent on an empty list, which throws.
        If EvrovanMsgBox.Show("Ausgewähltes Konto", CType(21114, EvrovanMsgBoxStyle), "Löschen", "Nicht löschen", "FiBuKontenZuordnung", "KontoLöschen") = EvrovanMsgBoxResult.EvrovanYes Then
            If bsFiBuKonten.Count > 0 Then
                bsFiBuKonten.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItemKredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItemKredi.Click
        ' Same confirmation and deferred removal as for the general accounts, applied to the
        ' creditor counter-account table.
        If EvrovanMsgBox.Show("Ausgewähltes Konto", CType(21114, EvrovanMsgBoxStyle), "Löschen", "Nicht löschen", "FiBuKontenZuordnung", "KontoLöschen") = EvrovanMsgBoxResult.EvrovanYes Then
            If bsFiBuKontenKredi.Count > 0 Then
                bsFiBuKontenKredi.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItemDebi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItemDebi.Click
        ' Same confirmation and deferred removal, applied to the debtor account table Konto.
        If EvrovanMsgBox.Show("Ausgewähltes Konto", CType(21114, EvrovanMsgBoxStyle), "Löschen", "Nicht löschen", "FiBuKontenZuordnung", "KontoLöschen") = EvrovanMsgBoxResult.EvrovanYes Then
            If bsFiBuKontenDebi.Count > 0 Then
                bsFiBuKontenDebi.RemoveCurrent()
            End If
        End If
    End Sub

End Class
