''' <summary>
''' Windows Forms TreeNode subclass constructed from a text and an ID.
''' </summary>
Public Class clsRechteNode
    Inherits System.Windows.Forms.TreeNode

    Public Sub New(ByVal Text As String, ByVal RechtID As Integer)
    End Sub

End Class
