Namespace tblKT_ErteiltNamenTableAdapters

    ''' <summary>Reads and writes the names an order can be placed by (table KT_ErteiltNamen).</summary>
    Partial Public Class KT_ErteiltNamenTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKT_ErteiltNamen.KT_ErteiltNamenDataTable)

        Public Sub New()
            MyBase.New("KT_ErteiltNamen", "ID")
        End Sub
    End Class
End Namespace
