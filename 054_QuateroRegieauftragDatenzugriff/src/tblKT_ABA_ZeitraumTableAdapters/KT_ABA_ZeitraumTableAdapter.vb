Namespace tblKT_ABA_ZeitraumTableAdapters

    ''' <summary>Reads and writes the named periods of the day (table KT_ABA_Zeitraum).</summary>
    Partial Public Class KT_ABA_ZeitraumTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKT_ABA_Zeitraum.KT_ABA_ZeitraumDataTable)

        Public Sub New()
            MyBase.New("KT_ABA_Zeitraum", "ID")
        End Sub
    End Class
End Namespace
