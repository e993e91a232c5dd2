' Lets the user reorder resource objects and stores that order in the database when the form
' closes. The constructor loads the list, the up and down buttons move the selected entry one
' place while keeping it selected, and the close handler writes each entry's list position as
' SortId only when VorgabeFormSaveValues is true.
Imports Quatero.Basis.DbConnect

Public Class tpVorgabeReihenfolge
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Only resource-type objects are listed, in the order GetObjekte returns them.
        For Each Objekt As Object In Quatero.Terminplaner.Allgemein.tpObjekt.GetObjekte(Terminplaner.Allgemein.tpObjekttypId.Ressource)
            Me.listObjekte.Items.Add(Objekt)
        Next
    End Sub

    Private Sub btnHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoch.Click
        Dim Index As Integer
        Index = listObjekte.SelectedIndex
        ' The first entry cannot move up, and -1 means nothing is selected.
        If Index <> -1 And Index <> 0 Then
            Dim Objekt As Object
            Objekt = listObjekte.Items.Item(Index)
            listObjekte.Items.RemoveAt(Index)
            listObjekte.Items.Insert(Index - 1, Objekt)
            listObjekte.SelectedIndex = Index - 1
        End If
    End Sub

    Private Sub btnRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunter.Click
        Dim Index As Integer
        Index = listObjekte.SelectedIndex
        ' The last entry cannot move down.
        If Index <> -1 And Index <> listObjekte.Items.Count - 1 Then
            Dim Objekt As Object
            Objekt = listObjekte.Items.Item(Index)
            listObjekte.Items.RemoveAt(Index)
            listObjekte.Items.Insert(Index + 1, Objekt)
            listObjekte.SelectedIndex = Index + 1
        End If
    End Sub

    Private Sub tpVorgabeReihenfolge_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.VorgabeFormSaveValues Then
            Dim cmd As New Data.SqlClient.SqlCommand()
            ' SortId counts from 1, so three entries get 1, 2 and 3.
            Dim index As Integer = 1

            cmd.Connection = SqlConnector.GetSqlCon
            For Each obj As Object In listObjekte.Items
                Dim Objekt As Terminplaner.Allgemein.tpObjekt = obj
                cmd.CommandText = "UPDATE pm_Objekte SET SortId=@SortId WHERE RessourceId=@RessourceId"
                ' Cleared on each pass because one command object is reused for every row.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@SortId", index)
                cmd.Parameters.AddWithValue("@RessourceId", Objekt.RessourceId)
                cmd.ExecuteNonQuery()
                index = index + 1
            Next
        End If

    End Sub
End Class
