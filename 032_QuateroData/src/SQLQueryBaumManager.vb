Imports Quatero.Basis.Datentypen

''' <summary>
''' Fills the query tree with the stored queries (System_SQLQuerys), one node per query in the
''' order of their Bezeichnung, and hands the selected one to the detail manager.
''' </summary>
Public Class SQLQueryBaumManager

    Private WithEvents m_Baum As TreeView
    Private ReadOnly m_DetailManager As SQLQueryDetailManager

    Public Sub New(ByVal Baum As TreeView, ByVal DetailManager As SQLQueryDetailManager)
        m_Baum = Baum
        m_DetailManager = DetailManager
    End Sub

    Public Sub BaumAufbauen()
        m_Baum.Nodes.Clear()
        For Each dr As DataRow In DBConnect.SqlConnector.GetData("SELECT * FROM System_SQLQuerys ORDER BY Bezeichnung").Rows
            m_Baum.Nodes.Add(New TreeNode(UtilString.NZ(dr("Bezeichnung"))) With {.Tag = dr})
        Next
        m_DetailManager.AbfrageAnzeigen(Nothing)
    End Sub

    Private Sub m_Baum_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles m_Baum.AfterSelect
        m_DetailManager.AbfrageAnzeigen(CType(e.Node.Tag, DataRow))
    End Sub

End Class
