' Shows the invoice positions for one invoice number and supplier number in a grid, loading them
' as soon as the form is built. A right-click on a data row selects that cell and opens a popup
' menu. The menu's handlers then read the grid's current cell: one copies its shown text to the
' clipboard, and the other passes the row's order number to the Access application's
' OpenBestellung routine.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Basis
Imports Quatero.Controls

Public Class KrediVerwPositionen

    ''' <summary>
    ''' Set only in New; ShowPositionen uses its own arguments, so calling it with other values does
    ''' not change these fields.
    ''' </summary>
    Private m_RechNr As String
    Private m_LiefNr As Integer

    Public Sub New(ByVal RechNr As String, ByVal LiefNr As Integer)

        InitializeComponent()

        m_RechNr = RechNr
        m_LiefNr = LiefNr

        ' The grid is filled before the form is shown, so the caller needs no extra load call.
        ShowPositionen(m_RechNr, m_LiefNr)

    End Sub

    Public Sub ShowPositionen(ByVal RechNr As String, ByVal LiefNr As Integer)

        ' The data layer's adapters get the program's connection before they are used.
        Allgemein.DBConnect.SetDBConnectString(KrediConnect.SqlConnector.GetConnectionString())
        Dim TableAdapter As New tblKrediVerw_PositionenTableAdapters.KrediVerw_PositionenTableAdapter
        Dim Table As tblKrediVerw_Positionen.KrediVerw_PositionenDataTable = TableAdapter.GetDataForViewByRechNrAndLiefNr(RechNr, LiefNr)

        ' Unbinding before assigning the new table lets a repeated call rebind the grid from
        ' scratch.
        grdPositionen.DataSource = Nothing
        grdPositionen.DataSource = Table

        ' These names must match the columns the query returns.
        grdPositionen.Columns("ID").Visible = False
        grdPositionen.SetColumnFormat("Menge", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Basispreis", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Nettopreis", EvrovanDataGridViewColumnFormat.Betrag)
        grdPositionen.SetColumnFormat("Gesamt", EvrovanDataGridViewColumnFormat.Betrag)

    End Sub

    Private Sub grdPositionen_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdPositionen.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' A row index of -1 is the header row, which gets no menu.
            If e.RowIndex >= 0 Then

                ' The handlers work on the current cell, so it must move to the clicked cell
                ' before the menu opens.
                grdPositionen.CurrentCell = grdPositionen.Item(e.ColumnIndex, e.RowIndex)

                Dim popUpMenu As New PopUp(Me)
                popUpMenu.AddItem("Kopieren", "Kopieren", AddressOf popUp_Kopieren_Click)
                popUpMenu.AddItem("Bestellung anzeigen", "Bestellwesen", AddressOf popUp_BestellungAnzeigen_Click)
                popUpMenu.Show()

            End If

        End If

    End Sub

    Protected Sub popUp_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs)

        If Not grdPositionen.CurrentCell Is Nothing Then

            ' Cleared first, so copying an empty cell leaves the clipboard empty.
            Clipboard.Clear()
            If Not UtilString.IsStringLeer(grdPositionen.CurrentCell.FormattedValue) Then
                Clipboard.SetText(CStr(grdPositionen.CurrentCell.FormattedValue))
            End If

        End If

    End Sub

    Protected Sub popUp_BestellungAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If grdPositionen.CurrentCell Is Nothing Then

            MsgBox("Keine Zeile augewählt!", MsgBoxStyle.Exclamation, "Quatero Kreditoren Hinweis")
            Exit Sub

        End If

        ' The Bestellung column is always read from the current row, whichever column was clicked.
        Dim bDocID As String = UtilString.NZ(grdPositionen.Item(grdPositionen.Columns("Bestellung").Index, grdPositionen.CurrentCell.RowIndex).Value)

        If UtilString.IsStringLeer(bDocID) Then

            MsgBox("Bestellnummer ist leer!", MsgBoxStyle.Exclamation, "Quatero Kreditoren Hinweis")
            Exit Sub

        End If

        ' In test mode nothing opens and no message appears.
        If Not App.CheckIsTest Then
            App.AccessApplication.Run("OpenBestellung", bDocID)
        End If

    End Sub


End Class
