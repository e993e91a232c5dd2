' Lets the user reorder the objects returned by tpObjekt.GetObjekte in a list box, then writes
' that order back to the database when the form closes. The up and down handlers move the selected
' item one place and keep it selected. On close, if VorgabeFormSaveValues is True, each item's
' position, counting from 1, is stored as SortId in pm_Objekte for the row whose RessourceId
' matches.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Terminplaner.tpConnect
Imports System.Data.SqlClient
Public Class tpVorgabeReihenfolge
    Inherits VorgabeForm

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Dim listT As List(Of tpObjekt) = tpObjekt.GetObjekte(Allgemein.tpObjekttypId.Alle, False)
        For Each objekt As Object In listT
            listObjekte.Items.Add(objekt)
        Next
    End Sub

    Private Sub btnHoch_Click(sender As Object, e As EventArgs) Handles btnHoch.Click
        Dim Index As Integer
        Index = listObjekte.SelectedIndex
        ' An index of -1 means nothing is selected, and the item at index 0 cannot move further
        ' up.
        If Index <> -1 And Index <> 0 Then
            Dim objekt As Object = listObjekte.Items(Index)
            listObjekte.Items.RemoveAt(Index)
            listObjekte.Items.Insert(Index - 1, objekt)
            ' Selecting the moved item again lets repeated clicks keep moving it.
            listObjekte.SelectedIndex = Index - 1
        End If
    End Sub

    Private Sub btnRunter_Click(sender As Object, e As EventArgs) Handles btnRunter.Click
        Dim Index As Integer
        Index = listObjekte.SelectedIndex
        ' The last item cannot move further down.
        If Index <> -1 And Index <> listObjekte.Items.Count - 1 Then
            Dim objekt As Object = listObjekte.Items(Index)
            listObjekte.Items.RemoveAt(Index)
            listObjekte.Items.Insert(Index + 1, objekt)
            listObjekte.SelectedIndex = Index + 1
        End If
    End Sub

    Private Sub tpVorgabeReihenfolge_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
            Dim sqlCom As New SqlCommand
            Dim obj As Object
            Dim tpObj As tpObjekt
            ' For example, three items get SortId 1, 2 and 3 in the order they appear on screen.
            Dim sort As Integer = 1
            sqlCom.Connection = SqlConnector.GetSqlCon
            For Each obj In listObjekte.Items
                tpObj = CType(obj, tpObjekt)
                sqlCom.CommandText = "UPDATE pm_Objekte SET SortId=@SortId WHERE RessourceId=@RessourceId"
                ' The same command object is reused for every item, so the previous item's
                ' parameters must be removed first.
                sqlCom.Parameters.Clear()
                sqlCom.Parameters.AddWithValue("@SortId", sort)
                sqlCom.Parameters.AddWithValue("@RessourceId", tpObj.RessourceId)
                sqlCom.ExecuteNonQuery()
                sort += 1
            Next
        End If
    End Sub
End Class
