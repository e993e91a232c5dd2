' Maintains a table of ISBN prefixes in an editable grid. Lesen loads the whole table into m_SqlRe
' and binds it to the binding source, navigator and grid. Speichern commits pending grid and
' binding-source edits and writes them back through m_SqlRe. Adding, deleting, finishing a cell
' edit and closing the form all save, and add and delete then reload so the grid shows the stored
' rows. Speichern relies on m_SqlRe having been set by Lesen, which the constructor calls.
Imports Belletra.Artikel.Allgemein

''' <summary>
''' Eintragen der ISBN Präfixe
''' </summary>
Public Class ArtikelWichtigeVerlageEintragen

    ''' <summary>
    ''' Result of the last load; it holds the table bound to the grid and is the object Speichern
    ''' writes back through.
    ''' </summary>
    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_ArtikelStapelOption As ArtikelStapelOption

#Region "New"
    Public Sub New()

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()
        Lesen()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
#End Region

    Private Sub ArtikelWichtigeVerlageEintragen_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Speichern()
    End Sub


#Region "DB"

    Private Sub Lesen()

        Dim Sql As String = "SELECT * FROM Artikel_WichtigeVerlage"
        m_SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(Sql)
        If (Not m_SqlRe Is Nothing) Then
            ' Clearing both data sources first makes the grid and binding source drop the previous
            ' table before the newly loaded one is bound.
            grdVerlage.DataSource = Nothing
            bsWVerlage.DataSource = Nothing
            bsWVerlage.DataSource = m_SqlRe.DataTable
            bNavWVerlage.BindingSource = bsWVerlage
            ' Columns come from the designer, so Cells(0) and Cells(1) in AddISBN follow the
            ' designer's column order.
            grdVerlage.AutoGenerateColumns = False
            grdVerlage.DataSource = bsWVerlage
            grdVerlage.ReadOnly = False
            grdVerlage.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
    End Sub
    Private Sub Löschen()
        Dim result As Quatero.Basis.Forms.EvrovanMsgBoxResult =
        Quatero.Basis.Forms.EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", _
                                                   Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, _
                                                   "Löschen", _
                                                   "Nicht löschen", _
                                                   "ArtikelDetailsEAN", _
                                                   "Löschen", "Frage")
        If (result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
            ' The row is removed, then saved, then everything is reloaded, so the deletion reaches
            ' the database before the grid is rebuilt.
            bsWVerlage.RemoveCurrent()
            setDeleteItemsEnabled()
            Speichern()
            Lesen()
        End If
    End Sub

    Protected Sub setDeleteItemsEnabled()
        ' The delete button is enabled only while at least one row is bound.
        If (bsWVerlage.Count > 0) Then
            BindingNavigatorDeleteItem.Enabled = True
        Else
            BindingNavigatorDeleteItem.Enabled = False
        End If
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub

    Private Sub BelletraSmallToolStripButton1_Click(sender As Object, e As EventArgs) Handles BelletraSmallToolStripButton1.Click
        AddISBN()


    End Sub

    Private Sub AddISBN()
        ' Pending edits are saved and the table reloaded, so the duplicate lookup and the new row
        ' work against the stored data.
        Speichern()
        Lesen()
        If (txtAddISBNPraefix.Text <> "") Then
            Dim val As String = txtAddISBNPraefix.Text.Trim
            If (val = "") Then Exit Sub
            ' Quotes are doubled for the SQL literal, and NZ maps a missing result to 0. If
            ' NumLeer reports the id as not empty, the prefix exists and nothing is added.
            Dim id As Int64 = Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("ID", "Artikel_WichtigeVerlage", "ISBNPräfix='" & val.Replace("'", "''") & "'"), 0)
            If (Quatero.Basis.Datentypen.UtilInt.NumLeer(id) = False) Then
                Quatero.Basis.Forms.EvrovanMsgBox.Show("Dieser Präfix existiert bereits!" & vbCrLf & "Speichern nicht möglich!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "Präfix schon vorhanden")
                Exit Sub
            End If

            ' AddNew appends a row; the last grid row then receives the prefix in column 0 and an
            ' empty string in column 1.
            bsWVerlage.AddNew()
            If (grdVerlage.Rows.Count > 0) Then
                grdVerlage.Rows(grdVerlage.Rows.Count - 1).Cells(0).Value = val
                grdVerlage.Rows(grdVerlage.Rows.Count - 1).Cells(1).Value = ""
            Else
                grdVerlage.Rows(0).Cells(0).Value = val
                grdVerlage.Rows(0).Cells(1).Value = ""
            End If
            txtAddISBNPraefix.Text = ""
            txtAddISBNPraefix.Focus()
            Speichern()
            Lesen()
        End If
        setDeleteItemsEnabled()
    End Sub

    Private Sub Speichern()
        grdVerlage.EndEdit()
        grdVerlage.Refresh()
        bsWVerlage.EndEdit()
        m_SqlRe.SaveChanges()

    End Sub

#End Region

    Private Sub txtAddISBN_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAddISBNPraefix.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            AddISBN()
        End If
    End Sub

    ''' <summary>
    ''' Each completed cell edit is written to the database immediately.
    ''' </summary>
    Private Sub grdVerlage_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdVerlage.CellEndEdit
        Speichern()
    End Sub
End Class
