' Lists hand-over records in a grid and lets the user open one of them. ShowVorgänge copies the
' records into a DataTable and binds it through one BindingSource shared by the navigator and the
' grid. The display button reads the VorgangsNr cell of the first selected row and passes it to
' KDRegieProviderBasis.ShowVorgang.
Imports Quatero.Basis.Datentypen.UtilString

Public Class KDRegieÜbergebenListe

    Public Class ÜbergabeVorgang
        Public Property VorgangsNr As String
        Public Property KdNr As Integer
        Public Property KdName As String
        Public Property RechKdNr As Integer
        Public Property RechKdName As String
    End Class

#Region " Eigenschaften "

    Public Sub ShowVorgänge(VorgängeColl As List(Of ÜbergabeVorgang))
        ' Columns are added without a type, so they default to String and the integer customer
        ' numbers are stored as text.
        Dim itb As New DataTable()
        itb.Columns.Add("VorgangsNr")
        itb.Columns.Add("KdNr")
        itb.Columns.Add("KdName")
        itb.Columns.Add("Rech_KdNr")
        itb.Columns.Add("Rech_KdName")
        For Each v As ÜbergabeVorgang In VorgängeColl
            itb.Rows.Add(v.VorgangsNr,
                         v.KdNr,
                         v.KdName,
                         v.RechKdNr,
                         v.RechKdName)
        Next
        bsVorgänge.DataSource = itb
        bNavVorgänge.BindingSource = bsVorgänge
        grdVorgänge.AutoGenerateColumns = False
        ' Clearing DataSource first makes the grid rebind even when this method is called again
        ' with the same BindingSource.
        grdVorgänge.DataSource = Nothing
        grdVorgänge.DataSource = bsVorgänge
    End Sub
#End Region

#Region " Private Methoden "


#End Region

#Region " Ereignis-Methoden "

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    Private Sub btnVorgangAnzeigen_Click(sender As Object, e As EventArgs) Handles btnVorgangAnzeigen.Click
        ' Without a selected row, the click does nothing.
        If grdVorgänge.SelectedRows.Count <= 0 Then Exit Sub
        Dim VorgangsNr As String = NZ(grdVorgänge.SelectedRows(0).Cells("VorgangsNr").Value)
        ' An empty number shows a warning instead of opening a record.
        If IsStringLeer(VorgangsNr) = False Then
            KDRegieProviderBasis.ShowVorgang(VorgangsNr)
        Else
            MsgBox("VorgangsNr leer!", MsgBoxStyle.Exclamation)
        End If
    End Sub

#End Region

End Class
