''' <summary>
''' TreeNode carrying a variable's value and two flags; the Name argument becomes the shown text,
''' AnzeigeText is not kept, and the Name key is left for the caller.
''' </summary>
Public Class clsVariablenTreeViewNode
    Inherits System.Windows.Forms.TreeNode
    Public Property Value() As Object
    Public Property FürTextWählbar As Boolean = True
    Public Property FürDateiname As Boolean = False

    Public Sub New(ByVal Name As String, ByVal AnzeigeText As String, ByVal Wert As Object, _
        ByVal FürTextWählbar As Boolean, ByVal FürDateinameErzeugung As Boolean)
        MyBase.New(Name)
        Me.Value = Wert
        Me.FürTextWählbar = FürTextWählbar
        Me.FürDateiname = FürDateinameErzeugung
    End Sub

End Class
