' Maintains the send times of a single supplier in the Adressen_Lieferanten_SendeZeiten table. The
' constructor stores the supplier ID, and every query and insert is filtered by it or tagged with
' it. grdZeitenSetzen reloads the grid from the table, and Load, add and delete each call it
' afterwards so the grid matches the stored rows. When no debugger is attached, the check-delay
' input, its labels and its grid column are hidden.
Imports Quatero.Basis.Forms
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

Public Class AdrDetailsLieferant_SendeZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Set once in the constructor and used by the select and by every insert.
    ''' </summary>
    Dim LieferantID As Integer
    Dim m_AktID As Integer = 0
    Public Sub New(ByVal LieferantID As Integer)

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.LieferantID = LieferantID
    End Sub

    Private Sub grdZeitenSetzen()
        ' The ID column is selected so that clmID can identify a row for deletion.
        Dim sql As String = "SELECT Zeit,Samstag, PrüfenVerzögerung,ID FROM Adressen_Lieferanten_SendeZeiten WHERE LieferantID=" & LieferantID & " ORDER BY Zeit"
        Try
            Dim dt As DataTable = AdrConnect.SqlConnector.GetData(sql, False)
            If dt IsNot Nothing Then
                Me.grdZeiten.AutoGenerateColumns = False
                ' Clearing the data source before reassigning it forces the grid to rebind to the
                ' new table.
                Me.grdZeiten.DataSource = Nothing
                Me.grdZeiten.DataSource = dt
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Me.grdZeiten.Sort(Me.grdZeiten.Columns("Zeit"), System.ComponentModel.ListSortDirection.Ascending)
                End If
                Me.grdZeiten.ReadOnly = True
            End If
        Catch ex As Exception

        End Try
        ' This runs in its own Try, so a failure here does not affect the grid that was already
        ' loaded.
        Try
            If Not Debugger.IsAttached Then
                txtPruefenMinuten.Visible = False
                lblPruefenNach1.Visible = False
                lblPruefenNach2.Visible = False
                grdZeiten.Columns("clmPrüfen").Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub btnMinus_Click(sender As Object, e As EventArgs) Handles btnMinus.Click
        If Me.grdZeiten.SelectedRows.Count > 0 Then
            ' Only rows with an ID greater than 0 are deleted, and only after the user answers
            ' Yes.
            If Me.grdZeiten.SelectedRows(0).Cells("clmID").Value > 0 Then
                Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Ausgewählte Zeit löschen", EvrovanMsgBoxStyle.ButtonYesNo)
                If result = EvrovanMsgBoxResult.EvrovanYes Then
                    AdrConnect.SqlConnector.RunSql("DELETE From Adressen_Lieferanten_SendeZeiten WHERE ID=" & Me.grdZeiten.SelectedRows(0).Cells("clmID").Value, True, True, 30)
                End If
            End If
        Else
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie die zu löschende Zeit", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
        ' The grid is reloaded in every branch, including when the user cancels.
        grdZeitenSetzen()
    End Sub

    Private Sub grdZeiten_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdZeiten.RowEnter
        If Me.grdZeiten.RowCount > 0 Then
            Try
                m_AktID = UtilString.NZ(Me.grdZeiten.Rows(e.RowIndex).Cells("ID").Value)
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub btnZuweisen_Click(sender As Object, e As EventArgs) Handles btnZuweisen.Click
        Dim sqlI As New Quatero.Basis.Datenbank.SqlShortInsert("Adressen_Lieferanten_Sendezeiten")
        sqlI.AddFeldWithValue("LieferantID", LieferantID)
        ' Only the short time string from the picker is stored, so the date part is dropped.
        sqlI.AddFeldWithValue("Zeit", dtp_Zeit.Value.ToShortTimeString())
        sqlI.AddFeldWithValue("Samstag", chkSamstag.Checked)
        ' The delay is passed as the raw text of the box, which Load sets to 5.
        sqlI.AddFeldWithValue("PrüfenVerzögerung", txtPruefenMinuten.Text)
        sqlI.Execute()
        grdZeitenSetzen()
    End Sub

    Private Sub AdrDetailsLieferant_SendeZeiten_Load(sender As Object, e As EventArgs) Handles Me.Load
        grdZeitenSetzen()
        txtPruefenMinuten.Text = 5
    End Sub
End Class
