''' <summary>
''' Lets the user edit the global quantity-discount tiers, loading every row of
''' Artikel_Staffelrabatte_Global into the editable result held in m_SqlRe. A binding source
''' connects that table to both the grid and the navigator. Adding, deleting and editing cells
''' change only this in-memory table, and the save button writes them back through SaveChanges. If
''' the load returns Nothing, nothing is bound and saving does nothing.
''' </summary>
Public Class AdrDetailsGlobaleStaffelrabatte
    Inherits Quatero.Basis.Forms.EvrovanForm


    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        EvrovanFormMouseDownEnabled = True

        BackColor = System.Drawing.Color.Transparent
        LoadData()

    End Sub

    Public Sub LoadData()
        Dim sSql As String = ""
        sSql = "SELECT * FROM Artikel_Staffelrabatte_Global "
        m_SqlRe = Allgemein.AdrConnect.SqlConnector.GetDataEdit(sSql)
        If Not m_SqlRe Is Nothing Then

            ' New rows from AddNew start with these defaults: AbMenge 1, Rabatt 0, RundungAuf 2.
            m_SqlRe.DataTable.Columns("AbMenge").DefaultValue = 1
            m_SqlRe.DataTable.Columns("Rabatt").DefaultValue = 0
            m_SqlRe.DataTable.Columns("RundungAuf").DefaultValue = 2
            ' Both data sources are cleared before rebinding, so a repeated load replaces the old
            ' table rather than keeping it.
            grdRabattStaffel.DataSource = Nothing
            bsRabattstaffel.DataSource = Nothing
            bsRabattstaffel.DataSource = m_SqlRe.DataTable
            bNavRabattstaffel.BindingSource = bsRabattstaffel
            ' Only the columns set up in the designer are shown, because the grid does not
            ' generate columns from the table.
            grdRabattStaffel.AutoGenerateColumns = False
            grdRabattStaffel.DataSource = bsRabattstaffel
        End If
    End Sub

    Protected Sub setDeleteItemsEnabled()
        ' man will ja eigentlich keinen Eintag löschen, wenn gar keiner da ist
        If (bsRabattstaffel.Count <= 0) Then

            BindingNavigatorDeleteItem.Enabled = False

        Else

            BindingNavigatorDeleteItem.Enabled = True

        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Löschen()
    End Sub

    Private Sub Löschen()

        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonYes Or Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Löschen", "Nicht löschen", "ArtikelDetailsPreisgrupen", "Löschen", "Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' Removes the row only from the bound table; the database changes only when Save is
            ' clicked.
            Call Me.bsRabattstaffel.RemoveCurrent()
            setDeleteItemsEnabled()
        End If

    End Sub

    Private Sub cmd_AddEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AddEntry.Click
        Call Me.bsRabattstaffel.AddNew()
    End Sub

    Private Sub grdRabattStaffel_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRabattStaffel.CellEndEdit
        If Me.grdRabattStaffel.Columns(e.ColumnIndex).Name = "AbMenge" Then
            For i As Integer = 0 To Me.grdRabattStaffel.Rows.Count - 1
                ' Checks the edited value against every other grid row; on a match, the edited
                ' row's quantity is reset to 0.
                If Me.grdRabattStaffel.Rows(i).Cells(e.ColumnIndex).Value = Me.grdRabattStaffel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value And i <> e.RowIndex Then
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Diese Menge wurde für diesen Artikel schon eingegeben. Menge wird auf 0 gesetzt")
                    Me.grdRabattStaffel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0

                End If
            Next
        Else
            ' Every column other than AbMenge leads here. A discount entered as a percentage above
            ' 1 is turned into a fraction, so 5 becomes 0.05, while values of 1 or less stay
            ' unchanged.
            If Me.grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value > 1 Then
                Me.grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value = Me.grdRabattStaffel.Rows(e.RowIndex).Cells("Rabatt").Value / 100
            End If
        End If

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If Not IsNothing(m_SqlRe) Then
            m_SqlRe.SaveChanges()
        End If
    End Sub
End Class
