' Columns of the reservation rows that the article part (BelleTra.Artikel.Allgemein.Reservierung)
' reads and that this database's tables and adapters do not carry: they are read where a table
' holds them, and give their empty value otherwise.

Partial Public Class tblArtikel_KundenReservierung_Details
    Partial Public Class Artikel_KundenReservierung_DetailsRow
        ''' <summary>The EAN of the packaging unit reserved; empty for the article itself.</summary>
        Public ReadOnly Property VE_EAN As String
            Get
                Return If(Table.Columns.Contains("VE_EAN") AndAlso Not IsNull("VE_EAN"), CStr(Me("VE_EAN")), "")
            End Get
        End Property

        ''' <summary>The discount on the position's price, as a fraction.</summary>
        Public ReadOnly Property Rabatt As Double
            Get
                Return If(Table.Columns.Contains("Rabatt") AndAlso Not IsNull("Rabatt"), CDbl(Me("Rabatt")), 0.0)
            End Get
        End Property
    End Class
End Class

Partial Public Class tblArtikel_KundenReservierung
    Partial Public Class Artikel_KundenReservierungRow
        ''' <summary>The order id of a reservation made through the KulturPass; empty otherwise.</summary>
        Public ReadOnly Property KulturPass_OrderID As String
            Get
                Return If(Table.Columns.Contains("KulturPass_OrderID") AndAlso Not IsNull("KulturPass_OrderID"), CStr(Me("KulturPass_OrderID")), "")
            End Get
        End Property
    End Class
End Class
