''' <summary>
''' Holds one link entry of a tree node and inserts it into KD_Hyperlinks; KDHyperlinkCollection
''' keys such entries by LinkID.
''' </summary>
Public Class KDHyperlink
    Public Property LinkID As Integer
    Public Property BaumID As Integer
    Public Property Bezeichnung As String
    Public Property Hyperlink As String

    Public Sub New()

    End Sub

    Public Sub Anlegen()
        Dim objInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_Hyperlinks")
        objInsert.AddFeldWithValue("BaumID", BaumID)
        ' NZLeft keeps Bezeichnung within 30 and Hyperlink within 160 characters. LinkID is not
        ' written and stays unchanged on the object.
        objInsert.AddFeldWithValue("Bezeichnung", Quatero.Basis.Datentypen.UtilString.NZLeft(Bezeichnung, 30))
        objInsert.AddFeldWithValue("Hyperlink", Quatero.Basis.Datentypen.UtilString.NZLeft(Hyperlink, 160))
        objInsert.Execute()
    End Sub

End Class

Public Class KDHyperlinkCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDHyperlink)
    Protected Overrides Function GetKeyForItem(ByVal item As KDHyperlink) As Integer
        Return item.LinkID
    End Function
End Class
